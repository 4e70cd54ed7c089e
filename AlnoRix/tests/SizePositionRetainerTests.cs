/*
 * Checks where SizePositionRetainer keeps form placements. With no settings.ini, saving a form's
 * placement writes no SizePositionRetainer.json. Once settings.ini exists, bounds saved from one
 * form named frmVisit are restored into a second form of that name, and the JSON file is written
 * beside the ini.
 */
using System;
using System.IO;
using System.Windows.Forms;
using AlnoRix;
using Xunit;

public class SizePositionRetainerTests
{
    [Fact]
    public void SavedBoundsAreRestoredIntoAnotherFormOfTheSameName()
    {
        // settings.ini where the code looks: the "public" folder's "\second opinion\settings.ini".
        string pub = Path.Combine(Path.GetTempPath(), "spr" + Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(Path.GetDirectoryName(pub));
        Environment.SetEnvironmentVariable("public", pub);

        // With no settings.ini anywhere, closing a form keeps no placement and goes on.
        using (var form = new Form { Name = "frmVisit" })
            SizePositionRetainer.saveSizePosition(form);
        Assert.False(File.Exists(pub + @"\second opinion\SizePositionRetainer.json"));

        File.WriteAllText(pub + @"\second opinion\settings.ini", "[Locations]\n");

        using (var first = new Form { Name = "frmVisit", StartPosition = FormStartPosition.Manual })
        using (var second = new Form { Name = "frmVisit", StartPosition = FormStartPosition.Manual })
        {
            // The first form gets x 40, y 30, width 420 and height 310; the second must come back
            // with exactly that rectangle.
            first.SetBounds(40, 30, 420, 310);
            SizePositionRetainer.saveSizePosition(first);
            SizePositionRetainer.loadSizePosition(second);
            Assert.Equal(first.Bounds, second.Bounds);
        }
        // The file is deleted again so that a later run starts without a saved placement or a
        // settings.ini.
        Assert.True(File.Exists(pub + @"\second opinion\SizePositionRetainer.json"));
        File.Delete(pub + @"\second opinion\SizePositionRetainer.json");
        File.Delete(pub + @"\second opinion\settings.ini");
    }
}
