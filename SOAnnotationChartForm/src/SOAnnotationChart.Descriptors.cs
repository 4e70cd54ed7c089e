using System.Collections.Generic;
using System.Linq;
using System.Text;

// The summaries of the annotations: RTF for the popups' Summary boxes, plain text for the forms.
public partial class SOAnnotationChart
{
    /// <summary>
    /// The summary of lesions and markers as RTF: per annotation its kind and ID, the descriptors,
    /// the pairs shown and ticked, the additional text, and the biopsies of the list tied to it.
    /// </summary>
    public static string getMarkerDescriptors(List<MarkerAnnotation> markers, AnnotationList list)
    {
        var rtf = new StringBuilder();
        foreach (MarkerAnnotation m in markers)
        {
            string id = m.Annotation.Text ?? "";
            rtfLines(rtf, heading(m.Annotation.Tag, id), m.Descriptors.Descriptors, m.nvPairList, m.Descriptors.Additional);
            if (list == null || (m.Annotation.Tag as string) != "Lesion") continue;
            foreach (AnnotationList.BiopsyAnnotationData b in list.BiopsyAnnotations.Where(b => b.Tag == id && b.BiopsyAnnotation != null))
                rtfLines(rtf, "Biopsy " + b.Text, b.BiopsyAnnotation.Descriptors.Descriptors, null, b.BiopsyAnnotation.Descriptors.Additional);
        }
        return rtfDocument(rtf);
    }

    /// <summary>The summary of biopsies as RTF: ID, histology, the pairs shown and ticked, additional text.</summary>
    public static string getBiopsyDescriptors(List<BiopsyAnnotation> biopsies)
    {
        var rtf = new StringBuilder();
        foreach (BiopsyAnnotation b in biopsies)
            rtfLines(rtf, "Biopsy " + b.Annotation.Text, b.Descriptors.Descriptors, b.nvPairList, b.Descriptors.Additional);
        return rtfDocument(rtf);
    }

    private static string heading(object tag, string id)
    {
        string kind = tag as string;
        return (string.IsNullOrEmpty(kind) ? "Marker" : kind) + " " + id;
    }

    /// <summary>The lines of one annotation's summary: the heading, then whichever of the rest is there.</summary>
    private static List<string> lines(string descriptors, List<SummaryNameValuePair> pairs, string additional)
    {
        var result = new List<string>();
        if (!string.IsNullOrEmpty(descriptors)) result.Add(descriptors);
        if (pairs != null)
            result.AddRange(pairs.Where(p => p.display && p.Checked).Select(p => (p.name + p.value).Trim()));
        if (!string.IsNullOrEmpty(additional)) result.Add(additional.Trim());
        return result;
    }

    private static void rtfLines(StringBuilder rtf, string title, string descriptors, List<SummaryNameValuePair> pairs, string additional)
    {
        rtf.Append(@"\b ").Append(rtfText(title)).Append(@"\b0\par").Append('\n');
        foreach (string line in lines(descriptors, pairs, additional))
            rtf.Append(rtfText(line)).Append(@"\par").Append('\n');
    }

    private static string rtfDocument(StringBuilder body)
    {
        return @"{\rtf1\ansi\deff0{\fonttbl{\f0 Microsoft Sans Serif;}}\f0\fs17 " + body + "}";
    }

    /// <summary>Text made safe for RTF: braces and backslashes escaped, line breaks as \line, others as \u.</summary>
    private static string rtfText(string text)
    {
        var sb = new StringBuilder();
        foreach (char c in (text ?? "").Replace("\r\n", "\n"))
        {
            if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
            else if (c == '\n') sb.Append(@"\line ");
            else if (c > 127) sb.Append(@"\u").Append((int)(short)c).Append('?');
            else sb.Append(c);
        }
        return sb.ToString();
    }

    /// <summary>
    /// The whole chart as plain text for the forms' annotation summary: each lesion and marker with
    /// its summary lines, followed by its biopsies; biopsies of no lesion on the chart come last.
    /// </summary>
    internal string clinicalDescriptors()
    {
        sync();
        var text = new StringBuilder();
        var shown = new HashSet<AnnotationList.BiopsyAnnotationData>();
        foreach (AnnotationList.MarkerAnnotationData m in list.MarkerAnnotations.Where(m => m.MarkerAnnotation != null))
        {
            plainLines(text, heading(m.Tag, m.Text), m.MarkerAnnotation.Descriptors.Descriptors, m.MarkerAnnotation.nvPairList, m.MarkerAnnotation.Descriptors.Additional);
            if (m.Tag != "Lesion") continue;
            foreach (AnnotationList.BiopsyAnnotationData b in list.BiopsyAnnotations.Where(b => b.Tag == m.Text && b.BiopsyAnnotation != null))
            {
                plainLines(text, "Biopsy " + b.Text, b.BiopsyAnnotation.Descriptors.Descriptors, b.BiopsyAnnotation.nvPairList, b.BiopsyAnnotation.Descriptors.Additional);
                shown.Add(b);
            }
        }
        foreach (AnnotationList.BiopsyAnnotationData b in list.BiopsyAnnotations.Where(b => !shown.Contains(b) && b.BiopsyAnnotation != null))
            plainLines(text, "Biopsy " + b.Text, b.BiopsyAnnotation.Descriptors.Descriptors, b.BiopsyAnnotation.nvPairList, b.BiopsyAnnotation.Descriptors.Additional);
        return text.ToString();
    }

    private static void plainLines(StringBuilder text, string title, string descriptors, List<SummaryNameValuePair> pairs, string additional)
    {
        List<string> shown = lines(descriptors, pairs, additional);
        text.Append(title).Append(shown.Count > 0 ? ": " + string.Join("; ", shown) : "").Append("\r\n");
    }
}
