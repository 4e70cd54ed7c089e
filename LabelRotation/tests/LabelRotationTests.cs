/*
 * Checks that LabelRotation sizes itself to its rotated text: wide when flat, tall when turned 90
 * degrees.
 */
using System.Drawing;
using System.Windows.Forms;
using Xunit;

public class LabelRotationTests
{
    static Size PaintedSize(int angle)
    {
        using (var form = new Form())
        {
            var label = new LabelRotation { NewText = "Rotated label", RotateAngle = angle };
            form.Controls.Add(label);
            // The label is drawn into a bitmap so that its painting has run before its Size is
            // read.
            using (var bmp = new Bitmap(200, 200))
                label.DrawToBitmap(bmp, new Rectangle(0, 0, 200, 200));
            return label.Size;
        }
    }

    [Fact]
    public void ResizesToTheRotatedTextBounds()
    {
        Size flat = PaintedSize(0), upright = PaintedSize(90);
        Assert.True(flat.Width > flat.Height);
        Assert.True(upright.Height > upright.Width);
    }
}
