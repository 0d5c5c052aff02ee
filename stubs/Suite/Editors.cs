// Stand-in for the editors of the DevExpress.XtraEditors namespace, each on its nearest Windows
// Forms control, with the repository items (editor settings) of .Repository and the button and
// style enumerations of .Controls that the screens set.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors.Controls {
    public enum ButtonPredefines { Glyph, Combo }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }

    public class EditorButton {
        public EditorButton() : this(ButtonPredefines.Glyph) {
        }
        public EditorButton(ButtonPredefines kind) {
            Kind = kind;
        }
        public ButtonPredefines Kind { get; private set; }
    }

    public class EditorButtonCollection : CollectionBase {
        public void AddRange(EditorButton[] buttons) {
            foreach (EditorButton button in buttons)
                List.Add(button);
        }
    }
}

namespace DevExpress.LookAndFeel {
    public class UserLookAndFeel {
        public string SkinName { get; set; }
        public bool UseDefaultLookAndFeel { get; set; }
    }
}

namespace DevExpress.XtraEditors.Repository {
    /// <summary>
    /// The settings of an editor, kept by the editor (its Properties) or by a grid column (its
    /// ColumnEdit).
    /// </summary>
    public class RepositoryItem : Component, ISupportInitialize {
        readonly FormatInfo displayFormat = new FormatInfo();
        public string Name { get; set; }
        public FormatInfo DisplayFormat { get { return displayFormat; } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem {
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit {
    }

    public class RepositoryItemCheckEdit : RepositoryItem {
        readonly CheckEdit owner;
        internal RepositoryItemCheckEdit(CheckEdit owner) {
            this.owner = owner;
        }
        public string Caption {
            get { return owner.Text; }
            set { owner.Text = value; }
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit {
        readonly EditorButtonCollection buttons = new EditorButtonCollection();
        public EditorButtonCollection Buttons { get { return buttons; } }
    }

    public class RepositoryItemComboBox : RepositoryItemButtonEdit {
        readonly ComboBoxEdit owner;
        internal RepositoryItemComboBox(ComboBoxEdit owner) {
            this.owner = owner;
        }
        public ComboBox.ObjectCollection Items { get { return owner.Items; } }
        public TextEditStyles TextEditStyle {
            get { return owner.DropDownStyle == ComboBoxStyle.DropDownList ? TextEditStyles.DisableTextEditor : TextEditStyles.Standard; }
            set { owner.DropDownStyle = value == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList; }
        }
    }

    public class RepositoryItemDateEdit : RepositoryItemButtonEdit {
        readonly RepositoryItemButtonEdit vistaTimeProperties = new RepositoryItemButtonEdit();
        public RepositoryItemButtonEdit VistaTimeProperties { get { return vistaTimeProperties; } }
    }

    /// <summary>
    /// Shows a number as progress; in a grid column, the cell's value from 0 to Maximum.
    /// </summary>
    public class RepositoryItemProgressBar : RepositoryItem {
        readonly DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel = new DevExpress.LookAndFeel.UserLookAndFeel();
        readonly ProgressBar owner;

        public RepositoryItemProgressBar() {
            Maximum = 100;
        }

        internal RepositoryItemProgressBar(ProgressBar owner) : this() {
            this.owner = owner;
        }

        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        public bool ShowTitle { get; set; }
        public int Step { get; set; }

        int maximum;
        public int Maximum {
            get { return maximum; }
            set {
                maximum = value;
                if (owner != null)
                    owner.Maximum = value;
            }
        }
    }

    /// <summary>
    /// Shows a cell's text as a link; a click on it raises Click with a HyperLinkEdit whose Text is
    /// that text.
    /// </summary>
    public class RepositoryItemHyperLinkEdit : RepositoryItem {
        public bool AutoHeight { get; set; }
        public event EventHandler Click;

        internal void RaiseClick(string text) {
            EventHandler handler = Click;
            if (handler != null)
                handler(new HyperLinkEdit { Text = text }, EventArgs.Empty);
        }
    }
}

namespace DevExpress.XtraEditors {
    /// <summary>
    /// A form whose designer placed its controls for the suite's font, six by thirteen pixels a
    /// character. One that its designer does not scale is scaled to the font it is shown in when it
    /// loads, as the designer's scaled forms are.
    /// </summary>
    public class XtraForm : Form {
        protected override void OnLoad(EventArgs e) {
            if (AutoScaleMode == AutoScaleMode.Inherit) {
                AutoScaleMode = AutoScaleMode.Font;
                AutoScaleDimensions = new SizeF(6F, 13F);
            }
            base.OnLoad(e);
        }
    }

    public class SimpleButton : Button {
        public object StyleController { get; set; }
    }

    public class LabelControl : Label {
        public LabelControl() {
            AutoSize = true;
        }
    }

    public class GroupControl : GroupBox, ISupportInitialize {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PanelControl : Panel, ISupportInitialize {
        public PanelControl() {
            BorderStyle = BorderStyle.FixedSingle;
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class HyperLinkEdit : LinkLabel {
    }

    public class TextEdit : TextBox {
        readonly RepositoryItemTextEdit properties;

        public TextEdit() : this(new RepositoryItemTextEdit()) {
        }

        protected TextEdit(RepositoryItemTextEdit properties) {
            this.properties = properties;
        }

        public RepositoryItemTextEdit Properties { get { return properties; } }
        public object StyleController { get; set; }

        public object EditValue {
            get { return Text; }
            set { Text = Convert.ToString(value); }
        }

        public event EventHandler EditValueChanged;

        protected override void OnTextChanged(EventArgs e) {
            base.OnTextChanged(e);
            EventHandler handler = EditValueChanged;
            if (handler != null)
                handler(this, e);
        }
    }

    public class MemoEdit : TextEdit {
        public MemoEdit() : base(new RepositoryItemMemoEdit()) {
            Multiline = true;
            ScrollBars = ScrollBars.Vertical;
            AcceptsReturn = true;
        }

        /// <summary>
        /// Lines end with CR LF, as the screens expect, also where the text box types LF alone.
        /// </summary>
        public override string Text {
            get { return System.Text.RegularExpressions.Regex.Replace(base.Text, "(?<!\r)\n", "\r\n"); }
            set { base.Text = value; }
        }
    }

    public class CheckEdit : CheckBox {
        readonly RepositoryItemCheckEdit properties;

        public CheckEdit() {
            properties = new RepositoryItemCheckEdit(this);
        }

        public RepositoryItemCheckEdit Properties { get { return properties; } }
    }

    public class ComboBoxEdit : ComboBox {
        readonly RepositoryItemComboBox properties;

        public ComboBoxEdit() {
            properties = new RepositoryItemComboBox(this);
        }

        public RepositoryItemComboBox Properties { get { return properties; } }

        public object EditValue {
            get { return SelectedItem ?? (object)Text; }
            set {
                int index = Items.IndexOf(value);
                if (index >= 0)
                    SelectedIndex = index;
                else
                    Text = Convert.ToString(value);
            }
        }
    }

    /// <summary>
    /// A date picker whose EditValue is Nothing, and which shows no date, until a date is set or
    /// picked; DateTime is then DateTime.MinValue. A date picked from the calendar counts also when
    /// it is the date the picker held.
    /// </summary>
    public class DateEdit : DateTimePicker {
        readonly RepositoryItemDateEdit properties = new RepositoryItemDateEdit();
        object editValue;
        bool setting;
        bool droppedDown;

        public DateEdit() {
            CustomFormat = " ";
            Format = DateTimePickerFormat.Custom;
            DropDown += (sender, e) => droppedDown = true;
        }

        public RepositoryItemDateEdit Properties { get { return properties; } }

        public object EditValue {
            get { return editValue; }
            set {
                editValue = value;
                Format = value is DateTime ? DateTimePickerFormat.Long : DateTimePickerFormat.Custom;
                if (value is DateTime) {
                    DateTime date = (DateTime)value;
                    setting = true;
                    try {
                        Value = date < MinDate ? MinDate : date > MaxDate ? MaxDate : date;
                    } finally {
                        setting = false;
                    }
                }
            }
        }

        public DateTime DateTime {
            get { return editValue is DateTime ? (DateTime)editValue : DateTime.MinValue; }
            set { EditValue = value; }
        }

        protected override void OnValueChanged(EventArgs eventargs) {
            if (!setting)
                EditValue = Value;
            base.OnValueChanged(eventargs);
        }

        /// <summary>
        /// Mono's picker raises no CloseUp: it takes the focus back when its calendar closes.
        /// </summary>
        protected override void OnGotFocus(EventArgs e) {
            if (droppedDown && !(editValue is DateTime))
                EditValue = Value;
            droppedDown = false;
            base.OnGotFocus(e);
        }
    }

    public class ProgressBarControl : ProgressBar {
        readonly RepositoryItemProgressBar properties;

        public ProgressBarControl() {
            properties = new RepositoryItemProgressBar(this);
        }

        public RepositoryItemProgressBar Properties { get { return properties; } }

        public int Position {
            get { return Value; }
            set {
                int position = Math.Max(Minimum, Math.Min(Maximum, value));
                if (position == Value)
                    return;
                Value = position;
                EventHandler handler = PositionChanged;
                if (handler != null)
                    handler(this, EventArgs.Empty);
            }
        }

        public event EventHandler PositionChanged;
    }

    public delegate void ListBoxDrawItemEventHandler(object sender, ListBoxDrawItemEventArgs e);

    public class ListBoxDrawItemEventArgs : EventArgs {
        public ListBoxDrawItemEventArgs(Graphics graphics, Font font, Rectangle bounds, int index, DrawItemState state) {
            Graphics = graphics;
            Cache = new GraphicsCache(graphics);
            Appearance = new AppearanceObject(font);
            Bounds = bounds;
            Index = index;
            State = state;
        }
        public Graphics Graphics { get; private set; }
        public GraphicsCache Cache { get; private set; }
        public AppearanceObject Appearance { get; private set; }
        public Rectangle Bounds { get; private set; }
        public int Index { get; private set; }
        public DrawItemState State { get; private set; }
        public bool Handled { get; set; }
    }

    /// <summary>
    /// A list box whose items its DrawItem handler may draw; an item left unhandled is drawn as
    /// usual, by its text.
    /// </summary>
    public class ListBoxControl : ListBox, ISupportInitialize {
        public ListBoxControl() {
            DrawMode = DrawMode.OwnerDrawFixed;
            IntegralHeight = false;
        }

        public int LeftCoord { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        public new event ListBoxDrawItemEventHandler DrawItem;

        /// <summary>
        /// The list whose items are shown; they are read again each time it is given, also when it
        /// is the list already shown.
        /// </summary>
        public new object DataSource {
            get { return base.DataSource; }
            set {
                if (value == base.DataSource)
                    base.DataSource = null;
                // A list that changed since it was last shown, emptied perhaps, is counted again.
                if (value is IList && BindingContext != null)
                    ((CurrencyManager)BindingContext[value]).Refresh();
                base.DataSource = value;
            }
        }

        public string GetItemText(int index) {
            return index >= 0 && index < Items.Count ? GetItemText(Items[index]) : string.Empty;
        }

        protected override void OnDrawItem(DrawItemEventArgs e) {
            if (e.Index < 0)
                return;
            ListBoxDrawItemEventArgs args = new ListBoxDrawItemEventArgs(e.Graphics, e.Font ?? Font, e.Bounds, e.Index, e.State);
            ListBoxDrawItemEventHandler handler = DrawItem;
            if (handler != null)
                handler(this, args);
            if (!args.Handled) {
                e.DrawBackground();
                using (Brush brush = new SolidBrush(e.ForeColor))
                    e.Graphics.DrawString(GetItemText(e.Index), args.Appearance.Font, brush, e.Bounds, args.Appearance.GetStringFormat());
            }
        }
    }

    public static class XtraMessageBox {
        public static DialogResult Show(string text) {
            return MessageBox.Show(text);
        }
        public static DialogResult Show(string text, string caption) {
            return MessageBox.Show(text, caption);
        }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) {
            return MessageBox.Show(text, caption, buttons);
        }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) {
            return MessageBox.Show(text, caption, buttons, icon);
        }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) {
            return MessageBox.Show(owner, text, caption, buttons);
        }
    }
}
