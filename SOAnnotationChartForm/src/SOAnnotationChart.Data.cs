using System.Collections.Generic;
using System.Windows.Forms.DataVisualization.Charting;
using Newtonsoft.Json;

// The data the annotation chart keeps: what the popups edit and what the forms save as JSON.
// VB ignores case, so no nested type here shares a name with a member.
public partial class SOAnnotationChart
{
    /// <summary>The placement mode of the chart: what a click on the diagram puts there.</summary>
    public enum AnnotationType { None, Marker, Lesion, Rectangle, Biopsy, Polyline, Text }

    /// <summary>One labelled value a popup shows in its summary and the forms read back by controlName.</summary>
    public class SummaryNameValuePair
    {
        public string name = "";
        public string value = "";
        public bool Checked;
        public string controlName = "";
        public bool display;
    }

    public class MarkerDescriptors
    {
        public string Descriptors = "";
        public string Additional = "";
    }

    public class BiopsyDescriptors
    {
        public string Descriptors = "";
        public string Additional = "";
    }

    /// <summary>A lesion (Annotation.Tag "Lesion") or a marker ("Marker"); Annotation.Text is its ID.</summary>
    public class MarkerAnnotation
    {
        [JsonIgnore]
        public CalloutAnnotation Annotation;
        public MarkerDescriptors Descriptors = new MarkerDescriptors();
        public List<SummaryNameValuePair> nvPairList = new List<SummaryNameValuePair>();
    }

    /// <summary>A biopsy: Annotation.Text is "X&lt;n&gt;", Annotation.Tag the ID of its lesion.</summary>
    public class BiopsyAnnotation
    {
        [JsonIgnore]
        public TextAnnotation Annotation;
        public BiopsyDescriptors Descriptors = new BiopsyDescriptors();
        public List<SummaryNameValuePair> nvPairList = new List<SummaryNameValuePair>();
    }

    /// <summary>
    /// Everything drawn on the chart. Positions are percent of the diagram (0-100 across and down),
    /// colours HTML colour names; Locked items (a loaded history or previous visit) can't be moved,
    /// edited or deleted.
    /// </summary>
    public class AnnotationList
    {
        public List<MarkerAnnotationData> MarkerAnnotations = new List<MarkerAnnotationData>();
        public List<BiopsyAnnotationData> BiopsyAnnotations = new List<BiopsyAnnotationData>();
        public List<PolylineAnnotationData> PolylineAnnotations = new List<PolylineAnnotationData>();
        public List<CalloutAnnotationData> CalloutAnnotations = new List<CalloutAnnotationData>();
        public List<RectangleAnnotationData> RectangleAnnotations = new List<RectangleAnnotationData>();
        public IdLists countList = new IdLists();

        /// <summary>IDs handed out so far: lesion and marker IDs, and one lesion ID per biopsy.</summary>
        public class IdLists
        {
            public List<string> markerList = new List<string>();
            public List<string> biopsyList = new List<string>();
        }

        public abstract class ItemData
        {
            public float X;
            public float Y;
            public string Color = "Black";
            public bool Locked;
        }

        /// <summary>Text is the ID, Tag "Lesion" or "Marker"; LabelX/LabelY place the label box.</summary>
        public class MarkerAnnotationData : ItemData
        {
            public string Text = "";
            public string Tag = "";
            public float LabelX;
            public float LabelY;
            public MarkerAnnotation MarkerAnnotation;
        }

        /// <summary>Text is "X&lt;n&gt;", Tag the lesion ID.</summary>
        public class BiopsyAnnotationData : ItemData
        {
            public string Text = "";
            public string Tag = "";
            public BiopsyAnnotation BiopsyAnnotation;
        }

        /// <summary>An outline; Tag is the ID of the lesion it was drawn round.</summary>
        public class PolylineAnnotationData : ItemData
        {
            public string Tag = "";
            public List<float[]> Points = new List<float[]>();
            public float LineWidth = 2;
        }

        /// <summary>A free text placed with the Text tool (or by writeText).</summary>
        public class CalloutAnnotationData : ItemData
        {
            public string Text = "";
        }

        /// <summary>X/Y is the top left corner.</summary>
        public class RectangleAnnotationData : ItemData
        {
            public float Width;
            public float Height;
            public float LineWidth = 2;
        }
    }
}
