// Stand-in for the third-party expandable group box used by 006's frmLesionPopup: only the members
// the popup uses. A group box whose caption row, when clicked, folds it down to that row or opens it
// to ExpandedSize; each change raises Expand so the form can move the boxes below.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ExpandableGroupboxLibrary
{
    public class ExpandableGroupboxControl : GroupBox
    {
        private bool expanded;
        private string caption = "";

        public event EventHandler Expand;

        /// <summary>Size of the box while open; folded, only the caption row shows.</summary>
        public Size ExpandedSize { get; set; }

        /// <summary>Whether a click on the caption row opens or folds the box.</summary>
        public bool HeaderClickExpand { get; set; }

        public string Caption
        {
            get { return caption; }
            set { caption = value ?? ""; showCaption(); }
        }

        public bool Expanded
        {
            get { return expanded; }
            set
            {
                expanded = value;
                showCaption();
                Height = expanded ? ExpandedSize.Height : headerHeight();
            }
        }

        public void OnExpand()
        {
            Expand?.Invoke(this, EventArgs.Empty);
        }

        private int headerHeight()
        {
            return Font.Height + 8;
        }

        private void showCaption()
        {
            Text = (expanded ? "[-] " : "[+] ") + caption;
        }

        // Folded, the box keeps only its caption row whatever height it is given.
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            base.SetBoundsCore(x, y, width, expanded ? height : headerHeight(), specified);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (HeaderClickExpand && e.Y < headerHeight())
            {
                Expanded = !expanded;
                OnExpand();
            }
        }
    }
}

namespace ExpandableGroupboxControl
{
    // The library's own namespace, which frmBiopsyPopup imports; nothing in it is used.
    internal static class NamespaceMarker { }
}
