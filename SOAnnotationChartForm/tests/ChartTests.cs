/*
 * Drives the annotation chart control through its modal popups as a user would, and checks the
 * database rows, table views, serialized JSON and RTF descriptors it produces. Each test builds a
 * fresh control with NewControl. It arms a popup action with Popups.WhenOpen before the placeAt or
 * edit call that opens that popup, so the action runs once the form shows and must close it.
 * PlaceLesionWithBiopsy is shared setup whose lesion popup asks for a biopsy. The last tests build
 * lists by hand with Pair, Marker and Biopsy, so they check the row and descriptor conversions
 * without any popup.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Newtonsoft.Json;
using SOAnnotationChartForm;
using Xunit;
using Control_ = SOAnnotationChartControl.SOAnnotationChartControl;
using List_ = SOAnnotationChart.AnnotationList;
using Type_ = SOAnnotationChart.AnnotationType;

public class ChartTests
{
    /// <summary>
    /// Host supplies the lookup lists the popups fill their dropdowns from. The control starts in
    /// the treatment arm and has default options applied through setDiagrams, so each test begins
    /// from an empty chart.
    /// </summary>
    private static Control_ NewControl()
    {
        var c = new Control_ { g_ManagerApplication = new Host(), isInTreatmentArm = true };
        c.setDiagrams(new Control_.SOANNOptions(), 0);
        return c;
    }

    /// <summary>A lesion (Left Posterior, HSIL, Flat, index 1, not treated) and, through Add Biopsy, its biopsy.</summary>
    private static void PlaceLesionWithBiopsy(Control_ c)
    {
        SOAnnotationChart chart = c.getSOAnnotationChartInstance();
        // The action is armed before placeAt because placeAt opens the popup modally. Add Biopsy
        // closes the popup and leaves the chart set to place a biopsy next.
        Popups.WhenOpen<frmLesionPopup>(p =>
        {
            Popups.Tick(p, "Left Posterior");
            Popups.Tick(p, "HSIL");
            Popups.Tick(p, "Flat");
            Popups.Named<TextBox>(p, "txtIndexLesionNumber").Text = "1";
            Popups.Named<RadioButton>(p, "rbTreatmentArmTreatedNo").Checked = true;
            Popups.Named<Control>(p, "txtNotTreated").Text = "Declined";
            Popups.Click(p, "btnAddBiopsyTop");
        });
        // placeAt returns the new annotation, or null when its popup is cancelled.
        Assert.NotNull(chart.placeAt(Type_.Lesion, 40, 40));
        Assert.Equal(Type_.Biopsy, chart.CurrentType);
        Popups.WhenOpen<frmBiopsyPopup>(p =>
        {
            Popups.Tick(p, "HSIL (AIN 2 P16+; AIN 2/3; AIN 3)");
            Popups.Named<ComboBox>(p, "ddlOctant").Text = "Left Posterior";
            Popups.Click(p, "btnOKTop");
        });
        // The biopsy is placed near the lesion; the expected rows below tie it to lesion 1 and
        // number it X1.
        Assert.NotNull(chart.placeAt(Type_.Biopsy, 45, 42));
    }

    [Fact]
    public void ALesionAndItsBiopsySavedThroughThePopupsGiveTheirDatabaseRows()
    {
        Control_ c = NewControl();
        PlaceLesionWithBiopsy(c);
        List_ list = c.getAnnotationList();

        // Single also checks that exactly one lesion row exists. Ticked boxes map to the octLPost,
        // ciHSIL and conFlat flags. The biopsy added through the lesion popup sets LesionBiopsied,
        // and index number 1 sets isIndex and iLesionID.
        Control_.LesionFields lesion = c.getLesionFields(list).Single();
        Assert.Equal("1", lesion.LesionID);
        Assert.True(lesion.octLPost && lesion.ciHSIL && lesion.conFlat && lesion.LesionBiopsied && lesion.isIndex);
        Assert.False(lesion.octLAnt || lesion.octPoster || lesion.treated);
        Assert.Equal("1", lesion.iLesionID);
        Assert.Equal("Declined", lesion.whyntreat);

        Control_.BiopsyFields biopsy = c.getBiopsyFields(list).Single();
        // X1 is the biopsy's own label. LesionID and iLesionID both come from lesion 1, and the
        // octant comes from the biopsy popup's combo box.
        Assert.Equal(new[] { "X1", "1", "1", "Left Posterior" }, new[] { biopsy.BioID, biopsy.LesionID, biopsy.iLesionID, biopsy.octant });
        Assert.True(biopsy.hisHSIL);
        Assert.False(biopsy.hisLSIL);
        Assert.Contains("Lesion 1: Left Posterior, HSIL, Flat", c.getClinicalDescriptors());
    }

    [Fact]
    public void OutsideTheTreatmentArmTheLesionPopupMovesItsCharacteristicsBoxUpWhole()
    {
        Control_ c = NewControl();
        c.isInTreatmentArm = false;
        // In order, tops holds the impressions box's bottom, the characteristics box's top and
        // bottom, the next box's top and the contour group's top. It is filled inside the popup
        // action and read after placeAt returns.
        int[] tops = null;
        Popups.WhenOpen<frmLesionPopup>(p =>
        {
            Control box = Popups.Named<Control>(p, "eGrpExtraCharacteristicts");
            tops = new[] { Popups.Named<Control>(p, "grpClinicalImpressions").Bottom, box.Top, box.Bottom,
                           Popups.Named<Control>(p, "grpAddtnl").Top, Popups.Named<Control>(box, "grpContour").Top };
            Popups.Click(p, "btnCancelTop");
        });
        c.getSOAnnotationChartInstance().placeAt(Type_.Lesion, 20, 20);
        // For example, if the impressions box ends at 200, the characteristics box must start
        // between 200 and 210.
        Assert.InRange(tops[1], tops[0], tops[0] + 10);
        Assert.InRange(tops[3], tops[2], tops[2] + 10);
        Assert.True(tops[4] > 0);
    }

    [Fact]
    public void CancelTakesANewLesionAwayAndPutsAnEditedOneBack()
    {
        Control_ c = NewControl();
        SOAnnotationChart chart = c.getSOAnnotationChartInstance();
        Popups.WhenOpen<frmLesionPopup>(p => { Popups.Tick(p, "Anterior"); Popups.Click(p, "btnOKTop"); });
        chart.placeAt(Type_.Lesion, 20, 20);
        List_.MarkerAnnotationData kept = c.getAnnotationList().MarkerAnnotations.Single();

        Popups.WhenOpen<frmLesionPopup>(p => { Popups.Tick(p, "Posterior"); Popups.Click(p, "btnCancelTop"); });
        // edit reopens the popup on the existing annotation. Ticking Posterior and then cancelling
        // must leave its descriptors as Anterior.
        chart.edit(kept);
        Assert.Equal("Anterior", kept.MarkerAnnotation.Descriptors.Descriptors);

        // Cancelling a new lesion, or closing a new marker's popup through its close box, leaves
        // no annotation behind.
        Popups.WhenOpen<frmLesionPopup>(p => Popups.Click(p, "btnCancelTop"));
        Assert.Null(chart.placeAt(Type_.Lesion, 60, 60));
        Popups.WhenOpen<frmMarkerPopup>(p => p.Close());
        Assert.Null(chart.placeAt(Type_.Marker, 60, 60));
        // Same checks that the object kept earlier is still the list's only marker, not a
        // replacement.
        Assert.Same(kept, c.getAnnotationList().MarkerAnnotations.Single());
    }

    [Fact]
    public void SerializedAnnotationsLoadBackWholeAndNumberingGoesOn()
    {
        // A chart with no annotations serializes to an empty string.
        Assert.Equal("", NewControl().getSerializedAnnotations());
        Control_ first = NewControl();
        PlaceLesionWithBiopsy(first);
        string json = first.getSerializedAnnotations();

        Control_ second = NewControl();
        // Loaded with both flags false, the set round-trips to identical JSON. The lesion comes
        // back with its number and kind, and the biopsy's Tag holds its lesion's number.
        second.setSerializedAnnotations(json, false, false);
        Assert.Equal(json, second.getSerializedAnnotations());
        List_.MarkerAnnotationData lesion = second.getAnnotationList().MarkerAnnotations.Single();
        Assert.Equal("1", lesion.MarkerAnnotation.Annotation.Text);
        Assert.Equal("Lesion", lesion.MarkerAnnotation.Annotation.Tag);
        Assert.Equal("1", second.getAnnotationList().BiopsyAnnotations.Single().BiopsyAnnotation.Annotation.Tag);

        // The new marker is numbered 2, after lesion 1 loaded from JSON, so numbering carries on
        // from loaded annotations.
        Popups.WhenOpen<frmMarkerPopup>(p => Popups.Click(p, "btnOKTop"));
        second.getSOAnnotationChartInstance().placeAt(Type_.Marker, 70, 70);
        Assert.Equal("2", second.getAnnotationList().MarkerAnnotations.Last().Text);
    }

    [Fact]
    public void APreviousSetLaidOverIsLockedOrangeRedAndRemovedAlone()
    {
        Control_ previous = NewControl();
        PlaceLesionWithBiopsy(previous);
        Control_ c = NewControl();
        Popups.WhenOpen<frmLesionPopup>(p => Popups.Click(p, "btnOKTop"));
        c.getSOAnnotationChartInstance().placeAt(Type_.Lesion, 10, 10);

        c.setSerializedAnnotations(previous.getSerializedAnnotations(), true, true);
        c.writeText(4, 7, "Exam Position: Lithotomy");
        List_ list = c.getAnnotationList();
        Assert.Equal(2, list.MarkerAnnotations.Count);
        Assert.True(list.MarkerAnnotations[1].Locked && list.BiopsyAnnotations[0].Locked);
        Assert.Equal("OrangeRed", list.MarkerAnnotations[1].Color);
        Assert.Single(c.getLesionFields(list));
        // With false, getLesionTableView lists both lesions, while getLesionFields above gave only
        // the current one.
        Assert.Equal(2, c.getLesionTableView(list, false).Count);

        c.getSOAnnotationChartInstance().DeleteAllLockedAndOrangeRedAnnotations();
        Assert.Single(list.MarkerAnnotations);
        Assert.False(list.MarkerAnnotations[0].Locked);
        Assert.Empty(list.BiopsyAnnotations);
        Assert.Empty(list.CalloutAnnotations);
    }

    /// <summary>
    /// Builds a shown summary pair as a popup leaves it; Checked says whether its control was
    /// ticked.
    /// </summary>
    private static SOAnnotationChart.SummaryNameValuePair Pair(string control, string name, string value, bool ticked)
    {
        return new SOAnnotationChart.SummaryNameValuePair { controlName = control, name = name, value = value, Checked = ticked, display = true };
    }

    /// <summary>
    /// Text carries the id and Tag the kind, the form the row and descriptor methods read. The
    /// braces in Additional check that the text survives RTF escaping.
    /// </summary>
    private static SOAnnotationChart.MarkerAnnotation Marker(string id, string kind, string descriptors, params SOAnnotationChart.SummaryNameValuePair[] pairs)
    {
        return new SOAnnotationChart.MarkerAnnotation
        {
            Annotation = new System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation { Text = id, Tag = kind },
            Descriptors = new SOAnnotationChart.MarkerDescriptors { Descriptors = descriptors, Additional = "{see} notes" },
            nvPairList = pairs.ToList(),
        };
    }

    /// <summary>
    /// The Tag names the biopsy's lesion, and the octant sits in a ddlOctant pair.
    /// </summary>
    private static List_.BiopsyAnnotationData Biopsy(string text, string lesion, string histology, string octant)
    {
        return new List_.BiopsyAnnotationData
        {
            Text = text, Tag = lesion,
            BiopsyAnnotation = new SOAnnotationChart.BiopsyAnnotation
            {
                Descriptors = new SOAnnotationChart.BiopsyDescriptors { Descriptors = histology },
                nvPairList = { Pair("ddlOctant", "Octant: ", octant, true) },
            },
        };
    }

    [Fact]
    public void MarkerDescriptorsShowTickedPairsAndTheLesionsOwnBiopsiesAsRtf()
    {
        var list = new List_();
        list.BiopsyAnnotations.Add(Biopsy("X1", "7", "Benign", ""));
        list.BiopsyAnnotations.Add(Biopsy("X2", "8", "Cancer", ""));
        SOAnnotationChart.MarkerAnnotation lesion = Marker("7", "Lesion", "Anterior, HSIL",
            Pair("rbTreatmentArmTreatedYes", "Treated: ", "ablated", true), Pair("rbTreatmentArmTreatedNo", "Not Treated: ", "ablated", false));

        var box = new RichTextBox { Rtf = SOAnnotationChart.getMarkerDescriptors(new List<SOAnnotationChart.MarkerAnnotation> { lesion }, list) };
        // Blank lines between sections are dropped before comparing.
        string[] lines = box.Text.Split('\n').Where(l => l != "").ToArray();
        Assert.Equal(new[] { "Lesion 7", "Anterior, HSIL", "Treated: ablated", "{see} notes", "Biopsy X1", "Benign" }, lines);

        box.Rtf = SOAnnotationChart.getMarkerDescriptors(new List<SOAnnotationChart.MarkerAnnotation> { Marker("8", "Marker", "") }, list);
        Assert.DoesNotContain("Biopsy X2", box.Text);
    }

    [Fact]
    public void RowListsMatchWholeDescriptorsAndTakeBiopsyDataFromTheLesion()
    {
        var list = new List_();
        SOAnnotationChart.MarkerAnnotation lesion = Marker("1", "Lesion", "Left Anterior, SCJ to Mid Canal, Other, Atypia",
            Pair("txtIndexLesionNumber", "Index Lesion #: ", "2", true), Pair("rbTreatmentArmTreatedYes", "Treated: ", "", true),
            Pair("rbTreatmentArmTreatedNo", "Not Treated: ", "", false));
        list.MarkerAnnotations.Add(new List_.MarkerAnnotationData { Text = "1", Tag = "Lesion", MarkerAnnotation = lesion });
        list.MarkerAnnotations.Add(new List_.MarkerAnnotationData { Text = "3", Tag = "Marker", MarkerAnnotation = Marker("3", "Marker", "Anterior") });
        list.BiopsyAnnotations.Add(Biopsy("X1", "1", "LSIL (Condyloma; AIN 1; AIN 2 P16-), Unstatisfactory", ""));
        Control_ c = NewControl();

        Control_.LesionFields row = c.getLesionFields(list).Single();
        Assert.True(row.octLAnt && row.locSCJMCan && row.ciOther && row.ciAtypia && row.treated && row.isIndex);
        Assert.False(row.octAnt || row.locSCJ || row.ciNorm);
        // whyntreat stays empty when the Not Treated pair is unticked.
        Assert.Equal("", row.whyntreat);

        Control_.LesionTableView view = c.getLesionTableView(list, true).Single();
        // Impressions come out as Atypia, Other, not in the descriptor's order Other, Atypia.
        Assert.Equal(new[] { "2", "Left Anterior", "SCJ to Mid Canal", "Atypia, Other" }, new[] { view.IndexLesionID, view.Octant, view.ProximityToSCJ, view.ClinicalImpression });

        Control_.BiopsyFields biopsy = c.getBiopsyFields(list).Single();
        // Unstatisfactory, spelled as in the descriptor, sets hisUnsat.
        Assert.True(biopsy.hisLSIL && biopsy.hisUnsat);
        Assert.Equal("2", biopsy.iLesionID);
        Control_.BiopsyTableView biopsyView = c.getBiopsyTableView(list, true).Single();
        Assert.Equal(new[] { "2", "Left Anterior", "Atypia, Other" }, new[] { biopsyView.IndexLesionID, biopsyView.Octant, biopsyView.ClinicalImpression });
        Assert.True(biopsyView.TreatedIfInTreatmentArm);
    }
}
