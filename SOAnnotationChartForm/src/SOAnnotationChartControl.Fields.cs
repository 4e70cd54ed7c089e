/*
 * Turns the chart's annotation list into flat rows for the database, and holds the option classes
 * the forms fill in. Lesions are marker annotations tagged "Lesion". Their comma-separated
 * descriptor text is split into tokens and matched against DescriptorColumns: setFlags sets bool
 * fields by reflection, and group rebuilds grouped texts. A biopsy is tied to its lesion when the
 * biopsy's Tag equals the lesion's Text, and popup values are read from nvPairList by control
 * name. The Fields methods always skip locked annotations, the TableView methods let the caller
 * choose, and every call reads the list afresh.
 */
using System.Collections.Generic;
using System.Linq;

namespace SOAnnotationChartControl
{
    // The options the forms hand to the control, and the rows the forms write to the database
    // (AllAnnotations, Lesionannotations(pvs), Biopsyannotations(pvs)) worked out of the annotations.
    public partial class SOAnnotationChartControl
    {
        /// <summary>
        /// setOptions and setDiagrams in the control read an instance of this.
        /// </summary>
        public class SOANNOptions
        {
            /// <summary>Empty at first; an empty list shows the four default diagrams.</summary>
            public List<Diagram> Diagrams { get; set; } = new List<Diagram>();
            /// <summary>
            /// Only a getter, so a form changes these flags in place. All of them start false, so a
            /// fresh ToolOptions passed to setOptions hides every tool.
            /// </summary>
            public ToolOptions Options { get; } = new ToolOptions();

            /// <summary>
            /// setDiagrams shows a null Title as "" in the picker, and showDiagram loads no picture
            /// for a null or empty FileName.
            /// </summary>
            public class Diagram
            {
                public string Title { get; set; }
                /// <summary>A picture file, looked for beside the library when it has no folder.</summary>
                public string FileName { get; set; }
            }

            /// <summary>Which tools the control shows.</summary>
            public class ToolOptions
            {
                public bool ShowSelectTool { get; set; }
                public bool ShowLesionTool { get; set; }
                public bool ShowAutoRevert { get; set; }
                public bool ShowBiopsyTool { get; set; }
                public bool ShowColorTool { get; set; }
                public bool ShowDrawTool { get; set; }
                public bool ShowInjuryTool { get; set; }
                public bool ShowLineThickness { get; set; }
                public bool ShowMarkerTool { get; set; }
                public bool ShowRectangleTool { get; set; }
                public bool ShowTextTool { get; set; }
            }
        }

        /// <summary>
        /// The cytology results and management plan (tab 1). Every public property is written to the
        /// AllAnnotations column of its name, so it holds nothing else public.
        /// </summary>
        public class CytologyFields
        {
            /// <summary>
            /// getCytologyFields and setCytologyFields look up cytologyInputs by each property's
            /// exact name. A new public property therefore needs an input of the same name, or both
            /// methods throw KeyNotFoundException.
            /// </summary>
            public bool cbcrneg { get; set; }
            public bool cbcrascus { get; set; }
            public bool cbcrasch { get; set; }
            public bool cbcrlsil { get; set; }
            public bool cbcrhsil { get; set; }
            public bool cbcrhpv { get; set; }
            public bool cbcrcancer { get; set; }
            public bool cbcrunsat { get; set; }
            public bool cbcrother { get; set; }
            /// <summary>
            /// The text properties start as "", so a new instance has no null texts to write.
            /// </summary>
            public string txtcrother { get; set; } = "";
            public bool cbacrneg { get; set; }
            public bool cbacrascus { get; set; }
            public bool cbacrasch { get; set; }
            public bool cbacrlsil { get; set; }
            public bool cbacrhsil { get; set; }
            public bool cbacrhpv { get; set; }
            /// <summary>
            /// This name breaks the cbcr…cancer pattern. buildCytologyTab builds the matching check
            /// box by passing "cancr" to addResults, so the two must change together.
            /// </summary>
            public bool cbacrcancr { get; set; }
            public bool cbacrunsat { get; set; }
            public bool cbacrother { get; set; }
            public string txtacrothr { get; set; } = "";
            public bool cbmpnoadd { get; set; }
            public bool cbmpr6mhra { get; set; }
            public bool cbmpr3mhra { get; set; }
            public bool cbmpsusci { get; set; }
            public bool cbmpsuscp { get; set; }
            public bool cbmp48irci { get; set; }
            public bool cbmp48ircp { get; set; }
            public bool cbmp48hei { get; set; }
            public bool cbmp48hep { get; set; }
            public bool cbmporai { get; set; }
            public bool cbmporap { get; set; }
            public bool cbmp48afui { get; set; }
            public bool cbmp48afup { get; set; }
            public bool cbmp85fui { get; set; }
            public bool cbmp85fup { get; set; }
            public bool cbmp8im5i { get; set; }
            public bool cbmp8im5p { get; set; }
            public string txtmpcom { get; set; } = "";
            public bool cbmprdhrr { get; set; }
        }

        /// <summary>A Lesionannotations row: one flag per descriptor the lesion popup offers.</summary>
        public class LesionFields
        {
            /// <summary>
            /// These are public fields, not properties, because setFlags finds them with GetField.
            /// A property of the same name would make GetField return null, and SetValue would then
            /// throw.
            /// </summary>
            public string LesionID = "", iLesionID = "", whyntreat = "", adtnlDesc = "";
            /// <summary>
            /// isIndex is not read from the popup; getLesionFields sets it true whenever iLesionID
            /// is non-empty.
            /// </summary>
            public bool isIndex, treated, LesionBiopsied;
            /// <summary>
            /// Each flag name must equal the second entry of a DescriptorColumns row for setFlags
            /// to reach it.
            /// </summary>
            public bool octPoster, octAnt, octLAnt, octRAnt, octLPost, octRPost, octLLat, octRLat;
            public bool locSCJ, locDistPA, locSCJMCan, locVerge, locMCanVer, locProxPA;
            public bool ciNorm, ciLSIL, ciCancer, ciBenign, cicannotin, ciAtypia, ciHSIL, ciOther;
            public bool conFlat, conRaised, conVerruc, conThick, conGran, conWartPap, conMicrPap, conUlcer;
            public bool vasPunc, vasMosPat, vasStriVes, vasWartVes, vasAbnVes, vasFriable;
            public bool metNorSqu, metAtypMet, metAtypCl, metLacMet, metEpiHony;
            public bool borDist, borIndist, borHeapUp;
            public bool lugNeg, lugPart, lugPos, lugNotDone;
            public bool colAceto, colLeuko, colHyper, colEryth;
        }

        /// <summary>A Biopsyannotations row.</summary>
        public class BiopsyFields
        {
            /// <summary>
            /// Every text starts as "", and getBiopsyFields only ever assigns non-null strings.
            /// </summary>
            public string BioID = "", LesionID = "", adtnlDesc = "", iLesionID = "", sentTo = "", octant = "", location = "", resultDate = "";
            /// <summary>
            /// These names must equal the second entries of HistologyColumns.
            /// </summary>
            public bool hisBen, hisNInvCan, hisOther, hisLSIL, hisCancer, hisHSIL, hisUnsat;
        }

        /// <summary>A Lesionannotationspvs row (texts for reading).</summary>
        public class LesionTableView
        {
            /// <summary>
            /// Octant, ProximityToSCJ and ClinicalImpression hold the matched descriptor texts of
            /// one group, joined with ", " in DescriptorColumns order. Each is "" when none is
            /// present.
            /// </summary>
            public string LesionID = "", IndexLesionID = "", Octant = "", ProximityToSCJ = "", ClinicalImpression = "", IfNotTreatedWhy = "";
            public bool LesionBiopsied, TreatedIfInTreatmentArm;
        }

        /// <summary>A Biopsyannotationspvs row; the index number, impression and treatment come from the biopsy's lesion.</summary>
        public class BiopsyTableView
        {
            /// <summary>
            /// Octant and ProximityToSCJ come from the biopsy's own drop-downs when those are set,
            /// and otherwise from its lesion's descriptors.
            /// </summary>
            public string BiopsyID = "", LesionID = "", IndexLesionID = "", Octant = "", ProximityToSCJ = "", ClinicalImpression = "",
                          BiopsyHistologyResult = "", BiopsySentTo = "", BiopsyResultDate = "";
            public bool TreatedIfInTreatmentArm;
        }

        // The popups' check box texts (as stored in Descriptors, joined with ", ") and their columns;
        // the group tells which texts make up a table view's octant, position and impression.
        private static readonly string[][] DescriptorColumns =
        {
            new[] { "Left Posterior", "octLPost", "oct" }, new[] { "Left Anterior", "octLAnt", "oct" }, new[] { "Right Anterior", "octRAnt", "oct" },
            new[] { "Right Posterior", "octRPost", "oct" }, new[] { "Left Lateral", "octLLat", "oct" }, new[] { "Anterior", "octAnt", "oct" },
            new[] { "Right Lateral", "octRLat", "oct" }, new[] { "Posterior", "octPoster", "oct" },
            new[] { "SCJ", "locSCJ", "loc" }, new[] { "Distal PA", "locDistPA", "loc" }, new[] { "SCJ to Mid Canal", "locSCJMCan", "loc" },
            new[] { "Verge", "locVerge", "loc" }, new[] { "Mid Canal to Verge", "locMCanVer", "loc" }, new[] { "Proximal PA", "locProxPA", "loc" },
            new[] { "Proximal SCJ", "", "loc" },
            new[] { "Normal", "ciNorm", "ci" }, new[] { "LSIL", "ciLSIL", "ci" }, new[] { "Cancer", "ciCancer", "ci" }, new[] { "Benign", "ciBenign", "ci" },
            new[] { "Cannot r/o invasive cancer", "cicannotin", "ci" }, new[] { "Atypia", "ciAtypia", "ci" }, new[] { "HSIL", "ciHSIL", "ci" }, new[] { "Other", "ciOther", "ci" },
            new[] { "Flat", "conFlat" }, new[] { "Raised", "conRaised" }, new[] { "Verrucous", "conVerruc" }, new[] { "Thickened", "conThick" },
            new[] { "Granular", "conGran" }, new[] { "Warty Papillae", "conWartPap" }, new[] { "Micropapillae", "conMicrPap" }, new[] { "Ulcerated", "conUlcer" },
            new[] { "Punctation", "vasPunc" }, new[] { "Mosaic Pattern", "vasMosPat" }, new[] { "Striated Vessels", "vasStriVes" },
            new[] { "Warty Vessels", "vasWartVes" }, new[] { "Abnormal Vessels", "vasAbnVes" }, new[] { "Friable", "vasFriable" },
            new[] { "Normal Squamous Metaplasia", "metNorSqu" }, new[] { "Atypical Metaplasia", "metAtypMet" }, new[] { "Atypical Clustered Glands", "metAtypCl" },
            new[] { "Lacy Metaplasia", "metLacMet" }, new[] { "Epithelial Honeycombing", "metEpiHony" },
            new[] { "Distinct", "borDist" }, new[] { "Indistinct", "borIndist" }, new[] { "Heaped Up", "borHeapUp" },
            new[] { "Lugol's Negative", "lugNeg" }, new[] { "Lugol's Partial", "lugPart" }, new[] { "Lugol's Positive", "lugPos" }, new[] { "Lugol's Staining Not Done", "lugNotDone" },
            new[] { "Acetowhite", "colAceto" }, new[] { "Leukoplakic", "colLeuko" }, new[] { "Hyperpigmented", "colHyper" }, new[] { "Erythematous", "colEryth" },
        };

        /// <summary>
        /// Each text must match the biopsy popup's descriptor token exactly. Since tokens are split
        /// on commas, a text containing a comma could never match, though semicolons are fine.
        /// These rows have no group entry, and group reads only DescriptorColumns.
        /// </summary>
        private static readonly string[][] HistologyColumns =
        {
            new[] { "Benign", "hisBen" }, new[] { "Cannot r/o invasive cancer", "hisNInvCan" },
            new[] { "Other (e.g. Atypia; P16 not done; call for clarification)", "hisOther" }, new[] { "LSIL (Condyloma; AIN 1; AIN 2 P16-)", "hisLSIL" },
            new[] { "Cancer", "hisCancer" }, new[] { "HSIL (AIN 2 P16+; AIN 2/3; AIN 3)", "hisHSIL" }, new[] { "Unstatisfactory", "hisUnsat" },
        };

        /// <summary>
        /// Null becomes "", which yields the single token "" and matches no row. Trimming makes
        /// "Flat, Raised" give {"Flat", "Raised"}.
        /// </summary>
        private static HashSet<string> tokens(string descriptors)
        {
            return new HashSet<string>((descriptors ?? "").Split(',').Select(t => t.Trim()));
        }

        /// <summary>Sets the flag field of each descriptor that appears in the text, by exact token.</summary>
        private static void setFlags(object row, string[][] columns, string descriptors)
        {
            // Flags are only ever set to true, so a field keeps its initial false when its text is
            // absent.
            HashSet<string> present = tokens(descriptors);
            // Rows with an empty column ("Proximal SCJ") are skipped here and show up only through
            // group. Matching is by whole token, so "Left Anterior" sets octLAnt but not octAnt,
            // while "Anterior, Left Anterior" sets both. GetField finds only public instance
            // fields on the row's own type.
            foreach (string[] c in columns.Where(c => c[1] != "" && present.Contains(c[0])))
                row.GetType().GetField(c[1]).SetValue(row, true);
        }

        /// <summary>
        /// Only rows with a third entry equal to name are used, and their order, not the text's
        /// order, decides the output.
        /// </summary>
        private static string group(string descriptors, string name)
        {
            HashSet<string> present = tokens(descriptors);
            // Example: "SCJ, Posterior, Left Posterior, HSIL" with "oct" gives "Left Posterior,
            // Posterior", because Left Posterior comes first in the table. With "ci" it gives
            // "HSIL", and with "loc" it gives "SCJ".
            return string.Join(", ", DescriptorColumns.Where(c => c.Length > 2 && c[2] == name && present.Contains(c[0])).Select(c => c[0]));
        }

        /// <summary>
        /// A null list is treated as empty. The first pair whose controlName matches wins, and null
        /// is returned when none does.
        /// </summary>
        private static SOAnnotationChart.SummaryNameValuePair pair(List<SOAnnotationChart.SummaryNameValuePair> pairs, string controlName)
        {
            return (pairs ?? new List<SOAnnotationChart.SummaryNameValuePair>()).FirstOrDefault(p => p.controlName == controlName);
        }

        /// <summary>
        /// Gives "" both for a missing pair and for a pair whose value is null, so callers never
        /// get null.
        /// </summary>
        private static string value(List<SOAnnotationChart.SummaryNameValuePair> pairs, string controlName)
        {
            SOAnnotationChart.SummaryNameValuePair p = pair(pairs, controlName);
            // A missing pair and a null value both come out as "".
            return p == null ? "" : p.value ?? "";
        }

        /// <summary>
        /// The "Lesion" tag separates lesions from plain markers. Entries without a
        /// MarkerAnnotation are skipped, so callers can read d.MarkerAnnotation without checking
        /// it. With skipLocked false, locked lesions from other visits are kept.
        /// </summary>
        private static IEnumerable<SOAnnotationChart.AnnotationList.MarkerAnnotationData> lesions(SOAnnotationChart.AnnotationList list, bool skipLocked)
        {
            return list.MarkerAnnotations.Where(d => d.Tag == "Lesion" && d.MarkerAnnotation != null && !(skipLocked && d.Locked));
        }

        /// <summary>
        /// Entries whose BiopsyAnnotation is null are always left out.
        /// </summary>
        private static IEnumerable<SOAnnotationChart.AnnotationList.BiopsyAnnotationData> biopsies(SOAnnotationChart.AnnotationList list, bool skipLocked)
        {
            return list.BiopsyAnnotations.Where(d => d.BiopsyAnnotation != null && !(skipLocked && d.Locked));
        }

        /// <summary>
        /// True only when the "Yes" radio pair exists and is checked; a missing pair counts as not
        /// treated.
        /// </summary>
        private static bool treated(SOAnnotationChart.MarkerAnnotation m)
        {
            SOAnnotationChart.SummaryNameValuePair p = pair(m.nvPairList, "rbTreatmentArmTreatedYes");
            return p != null && p.Checked;
        }

        /// <summary>
        /// The reason is the value stored on the "No" radio pair. It is returned only while that
        /// radio is checked, and is "" otherwise.
        /// </summary>
        private static string whyNotTreated(SOAnnotationChart.MarkerAnnotation m)
        {
            SOAnnotationChart.SummaryNameValuePair p = pair(m.nvPairList, "rbTreatmentArmTreatedNo");
            return p != null && p.Checked ? p.value ?? "" : "";
        }

        /// <summary>Lesionannotations rows: one per lesion of this visit (locked ones from another are left out).</summary>
        public List<LesionFields> getLesionFields(SOAnnotationChart.AnnotationList list)
        {
            // One row per unlocked lesion, in list order.
            var rows = new List<LesionFields>();
            foreach (SOAnnotationChart.AnnotationList.MarkerAnnotationData d in lesions(list, true))
            {
                SOAnnotationChart.MarkerAnnotation m = d.MarkerAnnotation;
                // LesionBiopsied scans list.BiopsyAnnotations directly, not biopsies(). Biopsies
                // that are locked or have no BiopsyAnnotation therefore still count when their Tag
                // equals this lesion's Text.
                var row = new LesionFields
                {
                    LesionID = d.Text,
                    iLesionID = value(m.nvPairList, "txtIndexLesionNumber"),
                    treated = treated(m),
                    whyntreat = whyNotTreated(m),
                    adtnlDesc = m.Descriptors.Additional ?? "",
                    LesionBiopsied = list.BiopsyAnnotations.Any(b => b.Tag == d.Text),
                };
                // This is set after the initializer because it depends on iLesionID, which the
                // initializer fills.
                row.isIndex = row.iLesionID != "";
                // Turns the lesion's descriptor tokens into the oct…, loc…, ci…, con…, vas…, met…,
                // bor…, lug… and col… flags.
                setFlags(row, DescriptorColumns, m.Descriptors.Descriptors);
                rows.Add(row);
            }
            return rows;
        }

        /// <summary>Lesionannotationspvs rows; skipLocked leaves out locked lesions (from another visit).</summary>
        public List<LesionTableView> getLesionTableView(SOAnnotationChart.AnnotationList list, bool skipLocked)
        {
            // Unlike getLesionFields, this keeps the descriptors as grouped texts instead of
            // flags, and the caller decides whether locked lesions appear.
            return lesions(list, skipLocked).Select(d => new LesionTableView
            {
                LesionID = d.Text,
                IndexLesionID = value(d.MarkerAnnotation.nvPairList, "txtIndexLesionNumber"),
                Octant = group(d.MarkerAnnotation.Descriptors.Descriptors, "oct"),
                ProximityToSCJ = group(d.MarkerAnnotation.Descriptors.Descriptors, "loc"),
                ClinicalImpression = group(d.MarkerAnnotation.Descriptors.Descriptors, "ci"),
                LesionBiopsied = list.BiopsyAnnotations.Any(b => b.Tag == d.Text),
                TreatedIfInTreatmentArm = treated(d.MarkerAnnotation),
                IfNotTreatedWhy = whyNotTreated(d.MarkerAnnotation),
            }).ToList();
        }

        /// <summary>Biopsyannotations rows: one per biopsy of this visit.</summary>
        public List<BiopsyFields> getBiopsyFields(SOAnnotationChart.AnnotationList list)
        {
            // One row per unlocked biopsy, in list order.
            var rows = new List<BiopsyFields>();
            foreach (SOAnnotationChart.AnnotationList.BiopsyAnnotationData d in biopsies(list, true))
            {
                SOAnnotationChart.BiopsyAnnotation b = d.BiopsyAnnotation;
                // Locked lesions are searched too, so a biopsy taken now on a lesion from an
                // earlier visit still gets its index number. When no lesion matches the Tag,
                // lesion is null and iLesionID stays "".
                SOAnnotationChart.AnnotationList.MarkerAnnotationData lesion = lesions(list, false).FirstOrDefault(l => l.Text == d.Tag);
                var row = new BiopsyFields
                {
                    BioID = d.Text,
                    LesionID = d.Tag,
                    adtnlDesc = b.Descriptors.Additional ?? "",
                    iLesionID = lesion == null ? "" : value(lesion.MarkerAnnotation.nvPairList, "txtIndexLesionNumber"),
                    sentTo = value(b.nvPairList, "comboBox1"),
                    octant = value(b.nvPairList, "ddlOctant"),
                    location = value(b.nvPairList, "ddlLocation"),
                    resultDate = value(b.nvPairList, "dateTimePicker1"),
                };
                // The histology tokens set the his… flags of the row.
                setFlags(row, HistologyColumns, b.Descriptors.Descriptors);
                rows.Add(row);
            }
            return rows;
        }

        /// <summary>Biopsyannotationspvs rows; skipLocked leaves out locked biopsies (from another visit).</summary>
        public List<BiopsyTableView> getBiopsyTableView(SOAnnotationChart.AnnotationList list, bool skipLocked)
        {
            var rows = new List<BiopsyTableView>();
            foreach (SOAnnotationChart.AnnotationList.BiopsyAnnotationData d in biopsies(list, skipLocked))
            {
                SOAnnotationChart.BiopsyAnnotation b = d.BiopsyAnnotation;
                // As in getBiopsyFields, locked lesions are searched. With no match,
                // lesionDescriptors is "" and every group fallback below gives "".
                SOAnnotationChart.AnnotationList.MarkerAnnotationData lesion = lesions(list, false).FirstOrDefault(l => l.Text == d.Tag);
                string lesionDescriptors = lesion == null ? "" : lesion.MarkerAnnotation.Descriptors.Descriptors;
                // The biopsy's own drop-downs take priority over its lesion's descriptors.
                // Example: with ddlOctant "" and lesion descriptors "Right Lateral, Verge", Octant
                // becomes "Right Lateral" and ProximityToSCJ becomes "Verge".
                string octant = value(b.nvPairList, "ddlOctant"), location = value(b.nvPairList, "ddlLocation");
                // BiopsyHistologyResult keeps the raw descriptor text instead of flags, and the
                // lesion's impression and treatment are copied onto the row.
                rows.Add(new BiopsyTableView
                {
                    BiopsyID = d.Text,
                    LesionID = d.Tag,
                    IndexLesionID = lesion == null ? "" : value(lesion.MarkerAnnotation.nvPairList, "txtIndexLesionNumber"),
                    Octant = octant != "" ? octant : group(lesionDescriptors, "oct"),
                    ProximityToSCJ = location != "" ? location : group(lesionDescriptors, "loc"),
                    ClinicalImpression = group(lesionDescriptors, "ci"),
                    BiopsyHistologyResult = b.Descriptors.Descriptors ?? "",
                    TreatedIfInTreatmentArm = lesion != null && treated(lesion.MarkerAnnotation),
                    BiopsySentTo = value(b.nvPairList, "comboBox1"),
                    BiopsyResultDate = value(b.nvPairList, "dateTimePicker1"),
                });
            }
            return rows;
        }
    }
}
