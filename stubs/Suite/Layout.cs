// Stand-in for the layout control of the DevExpress.XtraLayout namespace, a plain panel that keeps
// the positions the designer gave its controls, with layout items that can hide the control they
// hold; and for the tab control of the DevExpress.XtraTab namespace, on the Windows Forms one.
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils {
    public enum LayoutVisibility { Always, Never, OnlyInCustomization }

    public struct Padding {
        public Padding(int left, int right, int top, int bottom) : this() {
            Left = left;
            Right = right;
            Top = top;
            Bottom = bottom;
        }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }
}

namespace DevExpress.XtraLayout {
    public enum SizeConstraintsType { Default, Custom }

    public class LayoutControl : Panel, ISupportInitialize {
        public LayoutControlGroup Root { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public abstract class BaseLayoutItem : Component, ISupportInitialize {
        public string Name { get; set; }
        public string Text { get; set; }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size TextSize { get; set; }
        public bool TextVisible { get; set; }
        public Locations TextLocation { get; set; }
        public int TextToControlDistance { get; set; }
        public Size MaxSize { get; set; }
        public Size MinSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public Utils.Padding Padding { get; set; }
        public Utils.Padding Spacing { get; set; }
        public virtual LayoutVisibility Visibility { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>
    /// Holds one control; Visibility Never hides it.
    /// </summary>
    public class LayoutControlItem : BaseLayoutItem {
        Control control;
        LayoutVisibility visibility;

        public Control Control {
            get { return control; }
            set { control = value; Apply(); }
        }

        public override LayoutVisibility Visibility {
            get { return visibility; }
            set { visibility = value; Apply(); }
        }

        void Apply() {
            if (control != null)
                control.Visible = visibility == LayoutVisibility.Always;
        }
    }

    public class EmptySpaceItem : BaseLayoutItem {
    }

    public class SplitterItem : BaseLayoutItem {
    }

    public class LayoutItemCollection : CollectionBase {
        public void AddRange(BaseLayoutItem[] items) {
            foreach (BaseLayoutItem item in items)
                List.Add(item);
        }
    }

    public class LayoutControlGroup : BaseLayoutItem {
        readonly LayoutItemCollection items = new LayoutItemCollection();
        public LayoutItemCollection Items { get { return items; } }
    }
}

namespace DevExpress.XtraTab {
    public class XtraTabPage : TabPage {
    }

    public class XtraTabControl : TabControl, ISupportInitialize {
        public XtraTabPage SelectedTabPage {
            get { return SelectedTab as XtraTabPage; }
            set {
                if (value != null && TabPages.Contains(value))
                    SelectedTab = value;
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
