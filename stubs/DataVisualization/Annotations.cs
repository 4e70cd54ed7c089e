// Stand-in for the chart annotation types of System.Windows.Forms.DataVisualization, whose Mono
// build throws NotImplementedException. 006's popups create CalloutAnnotation and TextAnnotation
// and use Text, Tag, ToolTip and ResizeToContent; the SOAnnotationChart draws them itself with
// GDI+ and reads the size that ResizeToContent works out.
using System.Drawing;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public abstract class Annotation
    {
        private static readonly Font LabelFont = new Font(FontFamily.GenericSansSerif, 8.25f);

        public string Text { get; set; } = "";
        public object Tag { get; set; }
        public string ToolTip { get; set; } = "";

        /// <summary>Size in pixels of the box that holds the text, set by ResizeToContent.</summary>
        public Size Size { get; private set; } = new Size(16, 16);

        /// <summary>Fits the box to the text: its measured size plus a small margin.</summary>
        public void ResizeToContent()
        {
            Size s = TextRenderer.MeasureText(string.IsNullOrEmpty(Text) ? " " : Text, LabelFont);
            Size = new Size(s.Width + 6, s.Height + 4);
        }
    }

    /// <summary>A text in a box with a line to the point it points at.</summary>
    public class CalloutAnnotation : Annotation { }

    /// <summary>A bare text at a point.</summary>
    public class TextAnnotation : Annotation { }
}
