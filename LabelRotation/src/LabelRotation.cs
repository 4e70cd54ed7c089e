/*
 * A label that draws NewText rotated by RotateAngle degrees. Setting either property invalidates
 * the control, so OnPaint runs again. OnPaint measures the text and resizes the control to the
 * rotated text's bounding box. It then moves the drawing origin by quadrant so that the rotated
 * text stays inside that box.
 */
using System.Windows.Forms;
using System.Drawing;
using System;

/// <summary>
/// LabelRotation 的摘要描述。
/// </summary>
public class LabelRotation : System.Windows.Forms.Label
{
    private int m_RotateAngle = 0;
    private string m_NewText = string.Empty;

    public LabelRotation()
    {
    }

    public int RotateAngle
    {
        get { return m_RotateAngle; }
        set { m_RotateAngle = value; this.Invalidate(); }
    }
    //要旋轉顯示的字串
    public string NewText
    {
        get { return m_NewText; }
        set { m_NewText = value; this.Invalidate(); }
    }


    protected override void OnPaint(PaintEventArgs e)
    {
        Func<double, double> _degreeToArc = (angle) => ((Math.PI * angle) / (180));//角度轉弧度
        Brush _brush = new SolidBrush(ForeColor);                   //依字體顏色新建一個畫刷
        SizeF _size = e.Graphics.MeasureString(NewText, Font, this.Parent.Width);  //根據字體和字串，計算資料大小
        // Maps any angle into 0–359, so -30 becomes 330.
        int _normalizedAngle = ((RotateAngle % 360) + 360) % 360;    //計算repaint的角度正負4個象限

        double _radians = _degreeToArc(_normalizedAngle);     //計算度數換成弧度
        int _tempHeight = (int)Math.Ceiling(_size.Height * Math.Sin(_radians));   //計算字根據字高算出新的正負象限update size
        int _tempWidth = (int)Math.Ceiling(_size.Width * Math.Cos(_radians));    //計算字根據字寬算出新的正負象限update size
        int _tempSwidth = (int)Math.Ceiling(_size.Width * Math.Sin(_radians));
        int _tempSheight = (int)Math.Ceiling(_size.Height * Math.Cos(_radians));

        // Example: for text 100×20 at 30°, the width is 10+87=97 and the height (next line) is
        // 50+18=68.
        int newx = Math.Abs(_tempHeight) + Math.Abs(_tempWidth);    //在algle繞圓心旋轉時，X軸移動的位置背景也會移動
        int newy = Math.Abs(_tempSwidth) + Math.Abs(_tempSheight);  //在algle繞圓心旋轉時，Y軸移動的位置背景也會移動
        // The control is resized inside its own paint handler.
        this.Width = newx;  //因需要字動所以要重新定義背景邊框
        this.Height = newy;
        // Gives 1 for 0–89, 2 for 90–179, 3 for 180–269 and 4 for 270–359. The normalized angle
        // never leaves the fallback 0.
        int quadrant = ((_normalizedAngle < 0 || _normalizedAngle >= 90 ? 0 : 1) == 1 ? 1 : ((_normalizedAngle < 90 || _normalizedAngle >= 180 ? 0 : 1) == 1) ? 2 : ((_normalizedAngle < 180 || _normalizedAngle >= 270 ? 0 : 1) == 1) ? 3 : ((_normalizedAngle < 270 || _normalizedAngle >= 360 ? 0 : 1) == 1) ? 4 : 0);  //判定字應該在哪個象限
        int px = 0;     //用來記算X軸背景position
        int py = 0;     //用來記算Y軸背景position

        //計算所需移動XY軸的位置
        if (quadrant == 1)
        {
            px = Math.Abs(_tempHeight);
        }
        else if (quadrant == 2)
        {
            px = newx;
            py = Math.Abs(_tempSheight);
        }
        else if (quadrant == 3)
        {
            px = Math.Abs(_tempWidth);
            py = newy;
        }
        else if (quadrant == 4)
        {
            py = Math.Abs(_tempSwidth);
        }

        // Translation must come before rotation, so that the text turns about the shifted origin.
        e.Graphics.TranslateTransform(px, py);                              //一定要先對XY輔獵位置轉換才可以對字做影響
        // Uses the raw angle, which turns the text the same way as the normalized one.
        e.Graphics.RotateTransform(RotateAngle);                            //水平旋轉一個角度
        e.Graphics.DrawString(NewText, Font, _brush, new Point(0, 0));      //重繪旋轉後的字                   
        base.OnPaint(e);                                                    //重回底層OnPaint
    }
}
