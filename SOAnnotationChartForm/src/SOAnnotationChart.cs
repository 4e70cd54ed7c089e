/*
 * Keeps one AnnotationList of items placed in percent of the diagram, draws it over the diagram
 * scaled to fit, and edits it with the mouse. In None mode a left press selects and drags; in
 * Polyline or Rectangle mode it starts a shape that mouse up adds. In the other modes mouse up
 * queues placeAt, which adds the item and, for lesions, markers and biopsies, opens a popup and
 * removes the item unless the popup returns OK. Popups change the chart annotation objects, and
 * sync copies their Text and Tag into the saved data before anything reads it.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using Newtonsoft.Json;
using SOAnnotationChartForm;

[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SOAnnotationChartForm.Tests")]

/// <summary>
/// The annotation chart: an exam-position diagram on which lesions and markers (callouts), biopsies
/// ("X&lt;n&gt;" texts tied to a lesion), outlines, rectangles and texts are placed with the mouse.
/// Placing or double-clicking a lesion, marker or biopsy opens its popup. It draws itself with GDI+.
/// </summary>
public partial class SOAnnotationChart : Control
{
    /// <summary>
    /// Overlay loads and writeText use this colour; DeleteAllLockedAndOrangeRedAnnotations removes
    /// locked items whose Color string equals it exactly, so a locked item given another colour
    /// string survives that call.
    /// </summary>
    private const string OverlayColor = "OrangeRed";

    /// <summary>The host application; the popups read their dropdown lists from its lookups.</summary>
    public dynamic g_ManagerApplication;

    /// <summary>Raised when the placement mode changes; the sender is whoever changed it.</summary>
    public event EventHandler CurrentAnnotationTypeChanged;

    /// <summary>
    /// A load without overlay replaces this object, so a list handed out earlier by
    /// getAnnotationList no longer shows on the chart.
    /// </summary>
    private AnnotationList list = new AnnotationList();
    private AnnotationType currentType = AnnotationType.None;
    private Image diagram;
    private string headerText = "";
    /// <summary>
    /// Set and cleared by the popups; afterPlacing needs both this flag clear and autoRevert true
    /// before it returns the mode to None.
    /// </summary>
    private bool autoRevertSuspended;
    /// <summary>
    /// Set when a lesion popup opens and cleared only by nullifyLastMA. While it is set, new
    /// biopsies and outlines take this lesion's ID, ahead of lesionIDOverride and the nearest
    /// lesion.
    /// </summary>
    private MarkerAnnotation lastMA;
    /// <summary>
    /// When set, every new lesion gets this ID instead of a counted one, and the popups show the
    /// lesion ID read-only.
    /// </summary>
    private string lesionIDOverride;
    /// <summary>
    /// Read only by nextBiopsyText, so that biopsy numbers continue after biopsies that are not on
    /// this chart.
    /// </summary>
    private List<AnnotationList.BiopsyAnnotationData> earlierBiopsies = new List<AnnotationList.BiopsyAnnotationData>();

    // What the mouse is doing: the item picked with the select tool, and a shape being drawn.
    private object selected;
    /// <summary>
    /// In percent of the diagram; each move adds the difference to this point and then stores the
    /// new point here.
    /// </summary>
    private PointF lastMouse;
    private bool dragging;
    /// <summary>
    /// The shapes in progress are kept out of the list until mouse up, but drawAll paints them
    /// after the list items.
    /// </summary>
    private AnnotationList.PolylineAnnotationData drawingLine;
    private AnnotationList.RectangleAnnotationData drawingRect;

    /// <summary>
    /// Owner of every dialog this control opens; when null, the form that holds the control is
    /// used, and with neither the dialog is centred on the screen.
    /// </summary>
    internal Form popupOwner;
    internal bool isInTreatmentArm;
    internal bool isNewDoc;
    /// <summary>Whether the mode goes back to None after one popup-less annotation is placed.</summary>
    internal bool autoRevert = true;
    internal Color drawColor = Color.Blue;
    internal float lineWidth = 2;

    /// <summary>
    /// Double buffering keeps the repaint on each mouse move from flickering. ResizeRedraw rescales
    /// the diagram on resize, and Selectable lets the Focus call on a press bring the Delete key to
    /// this control.
    /// </summary>
    public SOAnnotationChart()
    {
        DoubleBuffered = true;
        BackColor = Color.White;
        SetStyle(ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
    }

    internal AnnotationType CurrentType { get { return currentType; } }

    #region The calls the popups make

    /// <summary>
    /// Syncs first so that IDs and lesion links changed in popups are current, then returns the
    /// live list rather than a copy.
    /// </summary>
    public AnnotationList getAnnotationList()
    {
        sync();
        return list;
    }

    /// <summary>The lesion whose popup is open or last closed with Add Biopsy; biopsies placed next belong to it.</summary>
    public MarkerAnnotation getLatMarkerAnnotation()
    {
        return lastMA;
    }

    public void nullifyLastMA()
    {
        lastMA = null;
    }

    /// <summary>Lets the mode stay on after a placement (Add Biopsy keeps placing biopsies for its lesion).</summary>
    public void AutoRevertStateOff()
    {
        autoRevertSuspended = true;
    }

    /// <summary>Puts back the usual revert to None after a placement.</summary>
    public void AutoRevertStateFix()
    {
        autoRevertSuspended = false;
    }

    /// <summary>
    /// Changing the mode throws away a shape being drawn and ends a drag; the event carries the
    /// caller's sender, not this control.
    /// </summary>
    public void setCurrentAnnotationType(object sender, AnnotationType type)
    {
        currentType = type;
        drawingLine = null;
        drawingRect = null;
        dragging = false;
        Cursor = type == AnnotationType.None ? Cursors.Default : Cursors.Cross;
        CurrentAnnotationTypeChanged?.Invoke(sender, EventArgs.Empty);
        Invalidate();
    }

    /// <summary>Removes a previous set laid over this one (locked and drawn OrangeRed).</summary>
    public void DeleteAllLockedAndOrangeRedAnnotations()
    {
        // Only items that are both locked and in the overlay colour count, so the user's own items
        // drawn in OrangeRed stay.
        Func<AnnotationList.ItemData, bool> overlay = d => d.Locked && d.Color == OverlayColor;
        list.MarkerAnnotations.RemoveAll(d => overlay(d));
        list.BiopsyAnnotations.RemoveAll(d => overlay(d));
        list.PolylineAnnotations.RemoveAll(d => overlay(d));
        list.CalloutAnnotations.RemoveAll(d => overlay(d));
        list.RectangleAnnotations.RemoveAll(d => overlay(d));
        // The selected item may have been among those removed.
        selected = null;
        Invalidate();
    }

    #endregion

    #region Settings from the control

    internal void setDiagramImage(Image image)
    {
        diagram = image;
        Invalidate();
    }

    internal void setHeaderText(string text)
    {
        headerText = text ?? "";
    }

    internal void setLesionIDOverride(string id)
    {
        lesionIDOverride = id;
    }

    internal void setEarlierBiopsies(IEnumerable<AnnotationList.BiopsyAnnotationData> biopsies)
    {
        // ToList takes a snapshot of the sequence, so later changes to the source don't change the
        // numbering.
        earlierBiopsies = biopsies.ToList();
    }

    /// <summary>A locked text in the overlay colour, at percent coordinates (it titles a laid-over set).</summary>
    internal void writeText(float x, float y, string text)
    {
        // Locked and in the overlay colour, so the text can't be dragged, deleted or edited, and
        // DeleteAllLockedAndOrangeRedAnnotations removes it with its set.
        list.CalloutAnnotations.Add(new AnnotationList.CalloutAnnotationData { X = x, Y = y, Text = text ?? "", Color = OverlayColor, Locked = true });
        Invalidate();
    }

    #endregion

    #region JSON

    /// <summary>The whole list as JSON, or "" when nothing is drawn.</summary>
    internal string serialize()
    {
        sync();
        // countList is not counted, so a chart whose items were all deleted saves "" even though
        // IDs were handed out.
        bool empty = list.MarkerAnnotations.Count + list.BiopsyAnnotations.Count + list.PolylineAnnotations.Count
                     + list.CalloutAnnotations.Count + list.RectangleAnnotations.Count == 0;
        return empty ? "" : JsonConvert.SerializeObject(list);
    }

    /// <summary>
    /// Loads a list saved by serialize. Locked items can't be changed; an overlay is added to what
    /// is there, locked and drawn OrangeRed, where a plain load replaces it.
    /// </summary>
    internal void load(string json, bool locked, bool overlay)
    {
        // An empty string or JSON that deserialises to null gives an empty list; a plain load of
        // that clears the chart.
        AnnotationList loaded = string.IsNullOrEmpty(json) ? new AnnotationList() : JsonConvert.DeserializeObject<AnnotationList>(json) ?? new AnnotationList();
        IEnumerable<AnnotationList.ItemData> items = loaded.MarkerAnnotations.Cast<AnnotationList.ItemData>().Concat(loaded.BiopsyAnnotations)
            .Concat(loaded.PolylineAnnotations).Concat(loaded.CalloutAnnotations).Concat(loaded.RectangleAnnotations);
        foreach (AnnotationList.ItemData d in items)
        {
            // The |= keeps items that were saved locked locked, even when loaded with locked
            // false.
            d.Locked |= locked || overlay;
            // An overlay recolours every item, markers and biopsies included, so that it can later
            // be told apart and removed.
            if (overlay) d.Color = OverlayColor;
        }
        foreach (AnnotationList.MarkerAnnotationData d in loaded.MarkerAnnotations)
        {
            // The chart annotation objects are marked JsonIgnore and come back null. They are
            // rebuilt from the saved Text and Tag so that popups, sync, labelBox and the summaries
            // can read them.
            if (d.MarkerAnnotation == null) d.MarkerAnnotation = new MarkerAnnotation();
            d.MarkerAnnotation.Annotation = new CalloutAnnotation { Text = d.Text, Tag = d.Tag };
            d.MarkerAnnotation.Annotation.ResizeToContent();
        }
        foreach (AnnotationList.BiopsyAnnotationData d in loaded.BiopsyAnnotations)
        {
            if (d.BiopsyAnnotation == null) d.BiopsyAnnotation = new BiopsyAnnotation();
            d.BiopsyAnnotation.Annotation = new TextAnnotation { Text = d.Text, Tag = d.Tag };
            d.BiopsyAnnotation.Annotation.ResizeToContent();
        }
        // An overlay appends its items but not its countList, so IDs handed out in the overlay
        // don't change the numbering of new items; a plain load takes the loaded countList as
        // well.
        if (overlay)
        {
            list.MarkerAnnotations.AddRange(loaded.MarkerAnnotations);
            list.BiopsyAnnotations.AddRange(loaded.BiopsyAnnotations);
            list.PolylineAnnotations.AddRange(loaded.PolylineAnnotations);
            list.CalloutAnnotations.AddRange(loaded.CalloutAnnotations);
            list.RectangleAnnotations.AddRange(loaded.RectangleAnnotations);
        }
        else
        {
            list = loaded;
        }
        selected = null;
        Invalidate();
    }

    /// <summary>Copies the IDs and lesion links the popups changed on the annotations into the saved data.</summary>
    private void sync()
    {
        // Popups change Annotation.Text and Annotation.Tag. Convert.ToString turns a null Tag into
        // "", and items without an annotation object keep their saved values.
        foreach (AnnotationList.MarkerAnnotationData d in list.MarkerAnnotations)
        {
            if (d.MarkerAnnotation == null || d.MarkerAnnotation.Annotation == null) continue;
            d.Text = d.MarkerAnnotation.Annotation.Text ?? "";
            d.Tag = Convert.ToString(d.MarkerAnnotation.Annotation.Tag);
        }
        foreach (AnnotationList.BiopsyAnnotationData d in list.BiopsyAnnotations)
        {
            if (d.BiopsyAnnotation == null || d.BiopsyAnnotation.Annotation == null) continue;
            d.Text = d.BiopsyAnnotation.Annotation.Text ?? "";
            d.Tag = Convert.ToString(d.BiopsyAnnotation.Annotation.Tag);
        }
    }

    #endregion

    #region Placing and editing

    /// <summary>
    /// Leading X characters are stripped, so "X12" gives 12 and "7" gives 7; null, "" and anything
    /// else that isn't a number give 0.
    /// </summary>
    private static int number(string id)
    {
        int n;
        return int.TryParse((id ?? "").TrimStart('X'), out n) ? n : 0;
    }

    /// <summary>
    /// The next lesion or marker ID: one past the highest handed out, so lesions and markers never
    /// share an ID (biopsies find their lesion by it); a review's fixed lesion ID goes first.
    /// </summary>
    private string nextMarkerID(AnnotationType type)
    {
        // An override ID is returned as it is, without checking whether it is already in use.
        if (type == AnnotationType.Lesion && !string.IsNullOrEmpty(lesionIDOverride)) return lesionIDOverride;
        // Handed-out IDs are included, so a deleted marker's ID is not used again. Example:
        // markerList "1" and "3" with a marker "2" on the chart gives the maximum 3 and the ID
        // "4"; with no IDs at all, DefaultIfEmpty makes it "1".
        IEnumerable<string> ids = list.countList.markerList.Concat(list.MarkerAnnotations.Select(d => d.Text));
        return (ids.Select(number).DefaultIfEmpty(0).Max() + 1).ToString();
    }

    private string nextBiopsyText()
    {
        // Takes the highest number among current and earlier biopsies, or the count of biopsies
        // handed out if that is higher. Example: X1 and X2 on the chart, X5 earlier and three
        // biopsyList entries give max(5, 3) + 1 = "X6".
        int max = list.BiopsyAnnotations.Concat(earlierBiopsies).Select(d => number(d.Text)).DefaultIfEmpty(0).Max();
        return "X" + (Math.Max(max, list.countList.biopsyList.Count) + 1);
    }

    /// <summary>The lesion nearest to a point, for biopsies and outlines placed without one chosen.</summary>
    private string nearestLesion(float x, float y)
    {
        // The distance is squared and measured in percent units, and only items whose Tag is
        // exactly "Lesion" count. With no lesion, "" is returned and the item is tied to none.
        AnnotationList.MarkerAnnotationData near = list.MarkerAnnotations.Where(d => d.Tag == "Lesion")
            .OrderBy(d => (d.X - x) * (d.X - x) + (d.Y - y) * (d.Y - y)).FirstOrDefault();
        return near == null ? "" : near.Text;
    }

    /// <summary>
    /// Puts an annotation of the given kind at a point (percent of the diagram) and, for a lesion,
    /// marker or biopsy, opens its popup; Cancel there takes the new annotation away again.
    /// Returns the annotation kept, or null.
    /// </summary>
    internal AnnotationList.ItemData placeAt(AnnotationType type, float x, float y)
    {
        AnnotationList.ItemData placed = null;
        // The colour is saved as an HTML colour string, which color() parses back when drawing.
        string color = ColorTranslator.ToHtml(drawColor);
        if (type == AnnotationType.Lesion || type == AnnotationType.Marker)
        {
            string kind = type == AnnotationType.Lesion ? "Lesion" : "Marker";
            // The label starts 5 right of and 7 above the point, clamped so that it stays inside
            // the diagram: a point at x 95 and y 3 gets LabelX 92 and LabelY 1.
            var ma = new MarkerAnnotation { Annotation = new CalloutAnnotation { Text = nextMarkerID(type), Tag = kind } };
            ma.Annotation.ResizeToContent();
            var d = new AnnotationList.MarkerAnnotationData
            {
                X = x, Y = y, Color = color, Text = ma.Annotation.Text, Tag = kind, MarkerAnnotation = ma,
                LabelX = Math.Min(x + 5, 92), LabelY = Math.Max(y - 7, 1)
            };
            // The item is added before the popup opens, so the chart already holds it while the
            // popup is up.
            list.MarkerAnnotations.Add(d);
            if (editMarker(d) == DialogResult.OK)
            {
                // Recorded only on OK and after editMarker's sync, so the ID kept is the one the
                // popup ended with.
                list.countList.markerList.Add(d.Text);
                placed = d;
            }
            else list.MarkerAnnotations.Remove(d);
        }
        else if (type == AnnotationType.Biopsy)
        {
            // The lesion is chosen in this order: the lesion whose popup set lastMA, then the
            // override ID, then the lesion nearest to the click.
            string lesion = lastMA != null ? lastMA.Annotation.Text : !string.IsNullOrEmpty(lesionIDOverride) ? lesionIDOverride : nearestLesion(x, y);
            var ba = new BiopsyAnnotation { Annotation = new TextAnnotation { Text = nextBiopsyText(), Tag = lesion } };
            var d = new AnnotationList.BiopsyAnnotationData { X = x, Y = y, Color = color, Text = ba.Annotation.Text, Tag = lesion, BiopsyAnnotation = ba };
            list.BiopsyAnnotations.Add(d);
            if (editBiopsy(d) == DialogResult.OK)
            {
                // biopsyList holds the lesion ID, one entry per biopsy kept; nextBiopsyText uses
                // only its count.
                list.countList.biopsyList.Add(d.Tag);
                placed = d;
            }
            else list.BiopsyAnnotations.Remove(d);
        }
        else if (type == AnnotationType.Text)
        {
            // Closing the text dialog gives null, and an empty text places nothing.
            string text = askText();
            if (!string.IsNullOrEmpty(text))
            {
                placed = new AnnotationList.CalloutAnnotationData { X = x, Y = y, Color = color, Text = text };
                list.CalloutAnnotations.Add((AnnotationList.CalloutAnnotationData)placed);
            }
        }
        // Runs even after Cancel, so a cancelled placement also ends a one-shot mode.
        afterPlacing(type);
        Invalidate();
        return placed;
    }

    /// <summary>Back to None after one placement, unless turned off (a popup's own reset may have done it already).</summary>
    private void afterPlacing(AnnotationType type)
    {
        // If the popup has already changed the mode, currentType no longer equals type and the
        // mode is left as the popup set it.
        if (autoRevert && !autoRevertSuspended && currentType == type && type != AnnotationType.None)
            setCurrentAnnotationType(this, AnnotationType.None);
    }

    private DialogResult showPopup(Form popup)
    {
        // The popup is disposed through the using statement as soon as ShowDialog returns.
        Form owner = popupOwner ?? FindForm();
        popup.StartPosition = owner != null ? FormStartPosition.CenterParent : FormStartPosition.CenterScreen;
        using (popup)
            return owner != null ? popup.ShowDialog(owner) : popup.ShowDialog();
    }

    private DialogResult editMarker(AnnotationList.MarkerAnnotationData d)
    {
        Form popup;
        if (d.Tag == "Lesion")
        {
            // lastMA is set before the popup opens and is not cleared here, so it outlives the
            // popup until nullifyLastMA.
            lastMA = d.MarkerAnnotation;
            var lp = new frmLesionPopup(d.MarkerAnnotation, this);
            if (isInTreatmentArm) lp.setVisibles(true, true);
            else lp.hideInTreatmentArm();
            if (!string.IsNullOrEmpty(lesionIDOverride)) lp.setReadOnlyLesionID();
            popup = lp;
        }
        else popup = new frmMarkerPopup(d.MarkerAnnotation, this);
        DialogResult result = showPopup(popup);
        // The popup may have changed the ID, so the label is resized and sync copies the new Text
        // and Tag into d before the caller reads d.Text.
        d.MarkerAnnotation.Annotation.ResizeToContent();
        sync();
        return result;
    }

    private DialogResult editBiopsy(AnnotationList.BiopsyAnnotationData d)
    {
        var bp = new frmBiopsyPopup(d.BiopsyAnnotation, this) { isNewDoc = isNewDoc };
        if (!string.IsNullOrEmpty(lesionIDOverride)) bp.setReadOnlyLesionIDandBiopsyID();
        // The lesion link is taken before the popup opens, so a biopsy moved to another lesion can
        // be traced.
        string before = d.Tag;
        DialogResult result = showPopup(bp);
        // The biopsy popup has no close handler of its own: a close by its X leaves the mode as it was.
        sync();
        // When the lesion changed, one entry of the old lesion is swapped for the new one; if
        // Remove finds no such entry, nothing is added and the count doesn't change.
        if (result == DialogResult.OK && list.BiopsyAnnotations.Contains(d) && before != d.Tag && list.countList.biopsyList.Remove(before))
            list.countList.biopsyList.Add(d.Tag);
        return result;
    }

    private string askText()
    {
        // OK is the AcceptButton, so Enter confirms; closing by the title bar gives Cancel, which
        // askText turns into null.
        using (var f = new Form { Text = "Text", FormBorderStyle = FormBorderStyle.FixedDialog, ClientSize = new Size(260, 70), MinimizeBox = false, MaximizeBox = false })
        {
            var box = new TextBox { Left = 10, Top = 10, Width = 240 };
            var ok = new Button { Text = "OK", Left = 94, Top = 38, DialogResult = DialogResult.OK };
            f.Controls.AddRange(new Control[] { box, ok });
            f.AcceptButton = ok;
            return showPopup(f) == DialogResult.OK ? box.Text : null;
        }
    }

    /// <summary>Opens the popup of a lesion, marker or biopsy already on the chart.</summary>
    internal void edit(object item)
    {
        var m = item as AnnotationList.MarkerAnnotationData;
        var b = item as AnnotationList.BiopsyAnnotationData;
        // Locked items, and items that are neither markers nor biopsies, open no popup, but the
        // chart is still repainted.
        if (m != null && !m.Locked) editMarker(m);
        if (b != null && !b.Locked) editBiopsy(b);
        Invalidate();
    }

    internal void deleteSelected()
    {
        var d = selected as AnnotationList.ItemData;
        // Locked items can be selected but are never deleted.
        if (d == null || d.Locked) return;
        // Each failed as cast passes null, which matches nothing in these lists, so only the list
        // of the item's own type changes.
        list.MarkerAnnotations.Remove(d as AnnotationList.MarkerAnnotationData);
        list.BiopsyAnnotations.Remove(d as AnnotationList.BiopsyAnnotationData);
        list.PolylineAnnotations.Remove(d as AnnotationList.PolylineAnnotationData);
        list.CalloutAnnotations.Remove(d as AnnotationList.CalloutAnnotationData);
        list.RectangleAnnotations.Remove(d as AnnotationList.RectangleAnnotationData);
        selected = null;
        Invalidate();
    }

    #endregion

    #region Mouse and keys

    /// <summary>Where the diagram is drawn in a rectangle: as large as fits, keeping its proportions.</summary>
    private RectangleF diagramRect(Rectangle area)
    {
        // Without a usable diagram the whole area is used, so percent coordinates then span the
        // entire control.
        if (diagram == null || diagram.Width == 0 || diagram.Height == 0) return area;
        // Example: an area of 400 by 300 and an image of 200 by 200 give a scale of min(2, 1.5) =
        // 1.5, so the diagram is drawn 300 by 300 at x offset 50 and y offset 0.
        float scale = Math.Min((float)area.Width / diagram.Width, (float)area.Height / diagram.Height);
        float w = diagram.Width * scale, h = diagram.Height * scale;
        return new RectangleF(area.X + (area.Width - w) / 2, area.Y + (area.Height - h) / 2, w, h);
    }

    private PointF toPercent(Point p)
    {
        RectangleF r = diagramRect(ClientRectangle);
        // Math.Max guards against division by zero when the control has no size. Points outside
        // the diagram give values below 0 or above 100 and are not clamped.
        return new PointF((p.X - r.X) * 100 / Math.Max(r.Width, 1), (p.Y - r.Y) * 100 / Math.Max(r.Height, 1));
    }

    protected override void OnMouseDown(MouseEventArgs e)
    {
        base.OnMouseDown(e);
        // Focus makes the Delete key come to this control after a click.
        Focus();
        if (e.Button != MouseButtons.Left) return;
        PointF p = toPercent(e.Location);
        lastMouse = p;
        string color = ColorTranslator.ToHtml(drawColor);
        // The starting point is both the outline's X/Y and its first point.
        if (currentType == AnnotationType.Polyline)
            drawingLine = new AnnotationList.PolylineAnnotationData { Color = color, LineWidth = lineWidth, X = p.X, Y = p.Y, Points = { new[] { p.X, p.Y } } };
        else if (currentType == AnnotationType.Rectangle)
            drawingRect = new AnnotationList.RectangleAnnotationData { Color = color, LineWidth = lineWidth, X = p.X, Y = p.Y };
        else if (currentType == AnnotationType.None)
        {
            // Selection happens only in None mode; a locked item can be selected, but dragging is
            // not started for it.
            selected = hitTest(e.Location);
            var d = selected as AnnotationList.ItemData;
            dragging = d != null && !d.Locked;
            Invalidate();
        }
    }

    protected override void OnMouseMove(MouseEventArgs e)
    {
        base.OnMouseMove(e);
        PointF p = toPercent(e.Location);
        // Each move event adds a point, so an outline's point count grows with the mouse movement.
        if (drawingLine != null) drawingLine.Points.Add(new[] { p.X, p.Y });
        else if (drawingRect != null) { drawingRect.Width = p.X - drawingRect.X; drawingRect.Height = p.Y - drawingRect.Y; }
        else if (dragging) move(selected, p.X - lastMouse.X, p.Y - lastMouse.Y);
        else return;
        // Reached only when a shape or a drag was updated; plain moves return early without a
        // repaint.
        lastMouse = p;
        Invalidate();
    }

    protected override void OnMouseUp(MouseEventArgs e)
    {
        base.OnMouseUp(e);
        if (e.Button != MouseButtons.Left) return;
        PointF p = toPercent(e.Location);
        dragging = false;
        if (drawingLine != null)
        {
            AnnotationList.PolylineAnnotationData line = drawingLine;
            drawingLine = null;
            // A click without movement leaves a single point, and that outline is discarded.
            if (line.Points.Count > 1)
            {
                // The outline gets its lesion in the same order as biopsies, with the nearest
                // lesion measured to the average of the outline's points.
                line.Tag = lastMA != null ? lastMA.Annotation.Text : !string.IsNullOrEmpty(lesionIDOverride) ? lesionIDOverride
                    : nearestLesion(line.Points.Average(q => q[0]), line.Points.Average(q => q[1]));
                list.PolylineAnnotations.Add(line);
                afterPlacing(AnnotationType.Polyline);
            }
        }
        else if (drawingRect != null)
        {
            AnnotationList.RectangleAnnotationData r = drawingRect;
            drawingRect = null;
            // A rectangle dragged up or left has a negative size and is normalised: X 50 with
            // Width -10 becomes X 40 with Width 10.
            if (r.Width < 0) { r.X += r.Width; r.Width = -r.Width; }
            if (r.Height < 0) { r.Y += r.Height; r.Height = -r.Height; }
            // A rectangle with either side of 0.5 percent or less is dropped as a click.
            if (r.Width > 0.5 && r.Height > 0.5)
            {
                list.RectangleAnnotations.Add(r);
                afterPlacing(AnnotationType.Rectangle);
            }
        }
        else if (currentType != AnnotationType.None)
        {
            // Placed once the mouse is let go, so the popup doesn't open while the chart holds the mouse.
            AnnotationType type = currentType;
            // The mode is copied first, so the queued placement uses the mode of the click even if
            // the mode changes before the call runs.
            BeginInvoke((Action)(() => placeAt(type, p.X, p.Y)));
        }
        Invalidate();
    }

    protected override void OnMouseDoubleClick(MouseEventArgs e)
    {
        base.OnMouseDoubleClick(e);
        // Double-clicking opens a popup only in None mode, and the popup is opened through
        // BeginInvoke, after the mouse event has finished.
        if (currentType != AnnotationType.None) return;
        object hit = hitTest(e.Location);
        if (hit != null) BeginInvoke((Action)(() => edit(hit)));
    }

    protected override bool IsInputKey(Keys keyData)
    {
        // Delete is treated as an input key so that OnKeyDown receives it.
        return keyData == Keys.Delete || base.IsInputKey(keyData);
    }

    protected override void OnKeyDown(KeyEventArgs e)
    {
        base.OnKeyDown(e);
        if (e.KeyCode == Keys.Delete) deleteSelected();
    }

    /// <summary>
    /// A marker's label moves with it, and an outline's points move with it; every item's X/Y
    /// moves. The cast assumes the item is an ItemData.
    /// </summary>
    private static void move(object item, float dx, float dy)
    {
        var m = item as AnnotationList.MarkerAnnotationData;
        if (m != null) { m.LabelX += dx; m.LabelY += dy; }
        var line = item as AnnotationList.PolylineAnnotationData;
        if (line != null) foreach (float[] q in line.Points) { q[0] += dx; q[1] += dy; }
        var d = (AnnotationList.ItemData)item;
        d.X += dx;
        d.Y += dy;
    }

    /// <summary>The topmost annotation under a point of the control, or null.</summary>
    private object hitTest(Point p)
    {
        RectangleF r = diagramRect(ClientRectangle);
        using (Graphics g = CreateGraphics())
        {
            // items() lists the items in drawing order, so the reversed walk returns the item
            // drawn last, the one on top. Bounds are widened by 4 pixels so that thin lines can be
            // hit.
            foreach (object item in items().Reverse())
            {
                RectangleF b = bounds(g, r, item);
                b.Inflate(4, 4);
                if (b.Contains(p)) return item;
            }
        }
        return null;
    }

    #endregion

    #region Drawing

    private IEnumerable<object> items()
    {
        // This is the drawing order: rectangles at the bottom, then outlines, texts, biopsies, and
        // markers on top.
        return list.RectangleAnnotations.Cast<object>().Concat(list.PolylineAnnotations).Concat(list.CalloutAnnotations)
            .Concat(list.BiopsyAnnotations).Concat(list.MarkerAnnotations);
    }

    private static PointF at(RectangleF r, float x, float y)
    {
        // Converts percent to pixels: with r at (50, 0) and 300 by 300, the point x 50, y 10 maps
        // to (200, 30).
        return new PointF(r.X + x * r.Width / 100, r.Y + y * r.Height / 100);
    }

    private static Color color(AnnotationList.ItemData d)
    {
        // An unreadable colour string draws black instead of failing the paint.
        try { return ColorTranslator.FromHtml(d.Color); }
        catch (Exception) { return Color.Black; }
    }

    private static readonly Font TextFont = new Font(FontFamily.GenericSansSerif, 8.25f);
    private static readonly Font BiopsyFont = new Font(FontFamily.GenericSansSerif, 9f, FontStyle.Bold);

    /// <summary>The area an annotation covers, for hit-testing and the selection frame.</summary>
    private RectangleF bounds(Graphics g, RectangleF r, object item)
    {
        var m = item as AnnotationList.MarkerAnnotationData;
        // A marker covers its label box together with a 10-pixel square round its point.
        if (m != null) return RectangleF.Union(labelBox(r, m), new RectangleF(at(r, m.X, m.Y) - new SizeF(5, 5), new SizeF(10, 10)));
        var b = item as AnnotationList.BiopsyAnnotationData;
        // A biopsy's text is centred on its point.
        if (b != null) { SizeF s = g.MeasureString(b.Text, BiopsyFont); PointF p = at(r, b.X, b.Y); return new RectangleF(p.X - s.Width / 2, p.Y - s.Height / 2, s.Width, s.Height); }
        var c = item as AnnotationList.CalloutAnnotationData;
        if (c != null) return new RectangleF(at(r, c.X, c.Y), g.MeasureString(c.Text, TextFont));
        var q = item as AnnotationList.RectangleAnnotationData;
        // A rectangle's width and height are percent of the diagram's width and height
        // respectively.
        if (q != null) { PointF p = at(r, q.X, q.Y); return new RectangleF(p.X, p.Y, q.Width * r.Width / 100, q.Height * r.Height / 100); }
        var line = (AnnotationList.PolylineAnnotationData)item;
        PointF[] pts = line.Points.Select(v => at(r, v[0], v[1])).ToArray();
        // An outline without points has no area.
        if (pts.Length == 0) return RectangleF.Empty;
        float x0 = pts.Min(v => v.X), y0 = pts.Min(v => v.Y);
        return new RectangleF(x0, y0, pts.Max(v => v.X) - x0, pts.Max(v => v.Y) - y0);
    }

    private static RectangleF labelBox(RectangleF r, AnnotationList.MarkerAnnotationData m)
    {
        // Without a chart annotation the label box falls back to 16 by 16 pixels.
        Size s = m.MarkerAnnotation != null && m.MarkerAnnotation.Annotation != null ? m.MarkerAnnotation.Annotation.Size : new Size(16, 16);
        return new RectangleF(at(r, m.LabelX, m.LabelY), s);
    }

    /// <summary>Draws the diagram and every annotation into a rectangle of a Graphics.</summary>
    private void drawAll(Graphics g, Rectangle area)
    {
        g.SmoothingMode = SmoothingMode.AntiAlias;
        RectangleF r = diagramRect(area);
        if (diagram != null) g.DrawImage(diagram, r);
        g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width - 1, r.Height - 1);
        // The shapes in progress are drawn after the list items, and whichever is null is skipped.
        foreach (object item in items().Concat(new object[] { drawingLine, drawingRect }).Where(i => i != null))
            draw(g, r, item);
        // The selection frame is drawn only while the selected item is still in the list.
        if (selected != null && items().Contains(selected))
        {
            RectangleF b = bounds(g, r, selected);
            b.Inflate(3, 3);
            using (var pen = new Pen(Color.DimGray) { DashStyle = DashStyle.Dash })
                g.DrawRectangle(pen, b.X, b.Y, b.Width, b.Height);
        }
    }

    private void draw(Graphics g, RectangleF r, object item)
    {
        var d = (AnnotationList.ItemData)item;
        Color c = color(d);
        using (var brush = new SolidBrush(c))
        {
            var m = item as AnnotationList.MarkerAnnotationData;
            var line = item as AnnotationList.PolylineAnnotationData;
            var q = item as AnnotationList.RectangleAnnotationData;
            if (m != null)
            {
                PointF p = at(r, m.X, m.Y);
                RectangleF box = labelBox(r, m);
                using (var pen = new Pen(c))
                {
                    // The leader line runs to the label's centre and is drawn before the label box
                    // is filled white, which covers its end inside the box.
                    g.DrawLine(pen, p, new PointF(box.X + box.Width / 2, box.Y + box.Height / 2));
                    // Lesions get a filled circle and markers a filled square, both 8 pixels
                    // across.
                    if (m.Tag == "Lesion") g.FillEllipse(brush, p.X - 4, p.Y - 4, 8, 8);
                    else g.FillRectangle(brush, p.X - 4, p.Y - 4, 8, 8);
                    g.FillRectangle(Brushes.White, box);
                    g.DrawRectangle(pen, box.X, box.Y, box.Width, box.Height);
                }
                g.DrawString(m.Text, TextFont, brush, box.X + 3, box.Y + 2);
            }
            else if (item is AnnotationList.BiopsyAnnotationData)
            {
                // The biopsy text is drawn from the top left of its centred bounds.
                RectangleF b = bounds(g, r, item);
                g.DrawString(((AnnotationList.BiopsyAnnotationData)item).Text, BiopsyFont, brush, b.Location);
            }
            else if (item is AnnotationList.CalloutAnnotationData)
                g.DrawString(((AnnotationList.CalloutAnnotationData)item).Text, TextFont, brush, at(r, d.X, d.Y));
            else if (q != null)
                using (var pen = new Pen(c, q.LineWidth)) { RectangleF b = bounds(g, r, q); g.DrawRectangle(pen, b.X, b.Y, b.Width, b.Height); }
            else if (line.Points.Count > 1)
                using (var pen = new Pen(c, line.LineWidth)) g.DrawLines(pen, line.Points.Select(v => at(r, v[0], v[1])).ToArray());
        }
    }

    protected override void OnPaint(PaintEventArgs e)
    {
        base.OnPaint(e);
        drawAll(e.Graphics, ClientRectangle);
    }

    /// <summary>The chart as a picture, the header text (study ID and date) above the diagram.</summary>
    internal Image chartImage()
    {
        // A control of 50 pixels or less on either side gives a 640 by 600 picture; the bitmap is
        // then 30 pixels taller to make room for the header.
        Size size = Width > 50 && Height > 50 ? ClientSize : new Size(640, 600);
        const int header = 30;
        var image = new Bitmap(size.Width, size.Height + header);
        using (Graphics g = Graphics.FromImage(image))
        {
            g.Clear(Color.White);
            g.DrawString(headerText, new Font(FontFamily.GenericSansSerif, 11f, FontStyle.Bold), Brushes.Black, 6, 6);
            // The selection frame is hidden while the picture is drawn and then restored.
            object keep = selected;
            selected = null;
            drawAll(g, new Rectangle(0, header, size.Width, size.Height));
            selected = keep;
        }
        return image;
    }

    #endregion
}
