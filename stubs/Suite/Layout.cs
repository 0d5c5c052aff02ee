// Stand-in for the layout control of the DevExpress.XtraLayout namespace, a plain panel that keeps
// the positions the designer gave its controls, with layout items that can hide the control they
// hold and show its caption; and for the tab control of the DevExpress.XtraTab namespace, on the
// Windows Forms one.
using System;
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
        SizeF scale = new SizeF(1, 1);

        public LayoutControlGroup Root { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// The form scales the designer's positions to its font: the captions' sizes follow.
        /// </summary>
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified) {
            scale = new SizeF(scale.Width * factor.Width, scale.Height * factor.Height);
            base.ScaleControl(factor, specified);
        }

        protected override void OnPaint(PaintEventArgs e) {
            base.OnPaint(e);
            if (Root != null)
                Root.DrawCaption(e.Graphics, Font, ForeColor, scale);
        }
    }

    public abstract class BaseLayoutItem : Component, ISupportInitialize {
        public string Name { get; set; }
        public string Text { get; set; }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size TextSize { get; set; }
        public bool TextVisible { get; set; } = true;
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

        internal virtual void DrawCaption(Graphics graphics, Font font, Color color, SizeF scale) {
        }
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
            if (control != null) {
                control.Visible = visibility == LayoutVisibility.Always;
                control.Parent?.Invalidate();
            }
        }

        /// <summary>
        /// Draws the caption of a shown control where the designer left room for it: above the
        /// control where it stands that low in its item, else on its left, moved further left
        /// where the font is wider than the room.
        /// </summary>
        internal override void DrawCaption(Graphics graphics, Font font, Color color, SizeF scale) {
            if (control == null || !control.Visible || !TextVisible)
                return;
            const int gap = 5;
            Size text = TextRenderer.MeasureText(Text, font);
            if (control.Top - Location.Y * scale.Height >= TextSize.Height * scale.Height) {
                TextRenderer.DrawText(graphics, Text, font, new Point(control.Left, control.Top - gap - text.Height), color);
            } else {
                int width = Math.Max(text.Width, (int)(TextSize.Width * scale.Width));
                TextRenderer.DrawText(graphics, Text, font, new Point(Math.Max(0, control.Left - gap - width), control.Top + (control.Height - text.Height) / 2), color);
            }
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

        internal override void DrawCaption(Graphics graphics, Font font, Color color, SizeF scale) {
            foreach (BaseLayoutItem item in items)
                item.DrawCaption(graphics, font, color, scale);
        }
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
