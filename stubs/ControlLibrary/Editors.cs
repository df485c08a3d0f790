// Stand-in for the third-party control library: its editors, each a Windows Forms control
// that does the work, with the members and events that 002_PCShutdown uses.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public class XtraForm : Form { }

    public class SimpleButton : Button
    {
        ImageCollection images;
        int imageIndex = -1;
        HorzAlignment imageAlignment;

        public SimpleButton() { Appearance = new AppearanceObject(this); }

        public AppearanceObject Appearance { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public bool AllowFocus { get { return GetStyle(ControlStyles.Selectable); } set { SetStyle(ControlStyles.Selectable, value); } }
        // Button.PerformClick asks CanSelect, which AllowFocus = False turns off; a button that takes no focus still clicks.
        public new void PerformClick() { if (Enabled && Visible) OnClick(EventArgs.Empty); }
        public new ImageCollection ImageList { get { return images; } set { images = value; ShowListImage(); } }
        public new int ImageIndex { get { return imageIndex; } set { imageIndex = value; ShowListImage(); } }
        public HorzAlignment ImageAlignment
        {
            get { return imageAlignment; }
            set
            {
                imageAlignment = value;
                ImageAlign = value == HorzAlignment.Near ? ContentAlignment.MiddleLeft : value == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            }
        }

        void ShowListImage()
        {
            if (images != null && imageIndex >= 0 && imageIndex < images.Images.Count) Image = images.Images[imageIndex];
        }

        // Mono's button leaves out a caption whose line is taller than the button's inside (a
        // 20-pixel button on a form that is not scaled); the library's button shows it.
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (Type.GetType("Mono.Runtime") != null && Image == null && Text.Length > 0 && Height - 8 <= Font.Height)
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, Enabled ? ForeColor : SystemColors.GrayText,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
        }
    }

    public class CheckEdit : CheckBox
    {
        public CheckEdit() { Properties = new RepositoryItemCheckEdit(this); }

        public RepositoryItemCheckEdit Properties { get; }
        public object EditValue { get { return Checked; } set { Checked = Convert.ToBoolean(value); } }

        protected override void OnCheckedChanged(EventArgs e) { if (!Properties.Initializing) base.OnCheckedChanged(e); }
    }

    public class TextEdit : TextBox
    {
        string last = "";
        bool reverting;

        public TextEdit() { Properties = new RepositoryItemTextEdit(this); }

        public RepositoryItemTextEdit Properties { get; }
        /// <summary>
        /// In this stub EditValue is always the text, so setting null reads back as an empty
        /// string. The library's editor can hold null, or a non-string value, apart from its text.
        /// </summary>
        public object EditValue { get { return Text; } set { Text = Convert.ToString(value); } }
        /// <summary>
        /// These are only held in this stub and no tooltip is shown from them, unlike the library's
        /// editor.
        /// </summary>
        public string ToolTipTitle { get; set; }
        public ToolTipIconType ToolTipIconType { get; set; }

        public event EventHandler<ChangingEventArgs> EditValueChanging;
        public event EventHandler EditValueChanged;

        // A handler that cancels EditValueChanging puts the last text back.
        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (reverting) return;
            if (!Properties.Initializing)
            {
                var changing = new ChangingEventArgs();
                EditValueChanging?.Invoke(this, changing);
                if (changing.Cancel)
                {
                    int caret = SelectionStart;
                    reverting = true;
                    Text = last;
                    reverting = false;
                    SelectionStart = Math.Min(caret, TextLength);
                    return;
                }
            }
            last = Text;
            if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
        }

        // With ValidateOnEnterKey, Enter validates the editor as leaving it does.
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode != Keys.Enter || !Properties.ValidateOnEnterKey) return;
            var validating = new CancelEventArgs();
            OnValidating(validating);
            if (!validating.Cancel) OnValidated(EventArgs.Empty);
        }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; ScrollBars = ScrollBars.Vertical; }
    }

    // The library's memo popup: a click on the editor shows the whole text in a multi-line box of
    // Properties.PopupStartSize; closing the popup puts an edit back unless the editor is read-only.
    public class MemoExEdit : TextEdit
    {
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            var box = new TextBox { Multiline = true, ScrollBars = ScrollBars.Both, ReadOnly = ReadOnly, BackColor = BackColor, Font = Font, Text = Text };
            box.Size = Properties.PopupStartSize.IsEmpty ? new Size(Width, 150) : Properties.PopupStartSize;
            var popup = new ToolStripDropDown { Padding = Padding.Empty };
            popup.Items.Add(new ToolStripControlHost(box) { Padding = Padding.Empty, AutoSize = false, Size = box.Size });
            popup.Closed += (s, a) => { if (!ReadOnly) Text = box.Text; };
            popup.Show(this, 0, Height);
        }
    }

    // The library's calculator editor: Enter works out the arithmetic typed in it ("12*3+4" gives 40).
    public class CalcEdit : TextEdit
    {
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode != Keys.Enter) return;
            try { Text = Convert.ToString(new System.Data.DataTable().Compute(Text, null)); }
            catch (Exception) { }
        }
    }

    /// <summary>
    /// In this stub a click does not open EditValue's target, unlike the library's hyperlink
    /// editor, which starts it on a click.
    /// </summary>
    public class HyperLinkEdit : LinkLabel
    {
        public HyperLinkEdit() { Properties = new RepositoryItemCheckEdit(this); }

        public RepositoryItemCheckEdit Properties { get; }
        // The link's target; Properties.Caption is the text shown.
        public object EditValue { get; set; }
    }

    public class ComboBoxEdit : ComboBox
    {
        object editValue;

        public ComboBoxEdit()
        {
            Properties = new RepositoryItemComboBox(this);
            // The designer sets EditValue before it adds the items.
            Properties.Initialized = () => { if (SelectedIndex < 0 && editValue != null) SelectedItem = editValue; };
        }

        public RepositoryItemComboBox Properties { get; }
        public object EditValue
        {
            get { return SelectedIndex >= 0 ? SelectedItem : editValue; }
            set { editValue = value; if (Items.Contains(value)) SelectedItem = value; }
        }

        protected override void OnSelectedIndexChanged(EventArgs e) { if (!Properties.Initializing) base.OnSelectedIndexChanged(e); }
    }

    public class SpinEdit : NumericUpDown
    {
        /// <summary>
        /// Minimum stays at NumericUpDown's 0, so a negative EditValue throws
        /// ArgumentOutOfRangeException from Value in this stub. The library's spin editor, with no
        /// limits set, accepts it.
        /// </summary>
        public SpinEdit() { Properties = new RepositoryItemSpinEdit(this); Maximum = decimal.MaxValue; }

        public RepositoryItemSpinEdit Properties { get; }
        public object EditValue { get { return Value; } set { Value = Convert.ToDecimal(value); } }
        public event EventHandler EditValueChanged;

        public void SelectAll() { Select(0, Text.Length); }

        protected override void OnValueChanged(EventArgs e)
        {
            base.OnValueChanged(e);
            if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    public class TimeEdit : DateTimePicker
    {
        public TimeEdit() { Properties = new RepositoryItemTextEdit(this); ShowUpDown = true; }

        public RepositoryItemTextEdit Properties { get; }
        // A time alone (day 1 of year 1) is put on today, inside the picker's range; Time gives the
        // time back on day 1, as the callers compare it with TimeOfDay.
        public DateTime Time { get { return DateTime.MinValue + Value.TimeOfDay; } set { Value = value < MinDate ? DateTime.Today + value.TimeOfDay : value; } }
        public object EditValue { get { return Time; } set { Time = Convert.ToDateTime(value); } }
        public event EventHandler EditValueChanged;

        protected override void OnValueChanged(EventArgs e)
        {
            base.OnValueChanged(e);
            if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    public class DateEdit : DateTimePicker
    {
        public DateEdit() { Properties = new RepositoryItemTextEdit(this); }

        public RepositoryItemTextEdit Properties { get; }
        public DateTime DateTime { get { return Value; } set { Value = value; } }
        // The picker always shows a date: an empty (Nothing) value leaves the one shown.
        public object EditValue { get { return Value; } set { if (value != null) Value = Convert.ToDateTime(value); } }
        public event EventHandler EditValueChanged;

        protected override void OnValueChanged(EventArgs e)
        {
            base.OnValueChanged(e);
            if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    public class PictureEdit : PictureBox
    {
        public PictureEdit() { Properties = new RepositoryItemPictureEdit(this); }

        public RepositoryItemPictureEdit Properties { get; }
        public new Image Image
        {
            get { return base.Image; }
            set
            {
                if (value == base.Image) return;
                base.Image = value;
                if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public object EditValue
        {
            get { return Image; }
            set { Image = value as Image ?? (value is byte[] b ? Image.FromStream(new MemoryStream(b)) : null); }
        }
        public event EventHandler EditValueChanged;
    }

    public class ProgressBarControl : ProgressBar
    {
        public ProgressBarControl() { Properties = new RepositoryItemProgressBar(this); }

        public RepositoryItemProgressBar Properties { get; }
        // A position out of range is held at the nearest end.
        public int Position
        {
            get { return Value; }
            set
            {
                int position = Math.Max(Minimum, Math.Min(Maximum, value));
                if (position == Value) return;
                Value = position;
                if (!Properties.Initializing) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public object EditValue { get { return Position; } set { Position = Convert.ToInt32(value); } }
        public event EventHandler EditValueChanged;
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        BorderStyles borderStyle;

        public PanelControl() { Appearance = new AppearanceObject(this); }

        public AppearanceObject Appearance { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; base.BorderStyle = RepositoryItem.ToBorder(value); }
        }

        // BackColor to BackColor2 along GradientMode, over the plain background.
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            if (Appearance.BackColor2.IsEmpty || ClientSize.Width == 0 || ClientSize.Height == 0) return;
            using (var brush = new LinearGradientBrush(ClientRectangle, Appearance.BackColor, Appearance.BackColor2, Appearance.GradientMode))
                e.Graphics.FillRectangle(brush, ClientRectangle);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class HScrollBar : System.Windows.Forms.HScrollBar
    {
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
    }

    public class ListBoxControl : ListBox, ISupportInitialize
    {
        BorderStyles borderStyle;
        SortOrder sortOrder;

        public ListBoxControl()
        {
            Appearance = new AppearanceObject(this);
            Items = new ListItemCollection(base.Items, BeginUpdate, EndUpdate);
        }

        public AppearanceObject Appearance { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public new ListItemCollection Items { get; }
        public int ItemCount => Items.Count;
        /// <summary>
        /// Windows Forms Sorted only sorts ascending, so Descending still gives ascending order in
        /// this stub, unlike the library, which sorts descending.
        /// </summary>
        public SortOrder SortOrder { get { return sortOrder; } set { sortOrder = value; Sorted = value != SortOrder.None; } }
        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; base.BorderStyle = RepositoryItem.ToBorder(value); }
        }
        public void SetItemValue(object value, int index) { base.Items[index] = value; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        SortOrder sortOrder;
        ToolTipController toolTipController;
        string toolTip;
        bool checking;

        public CheckedListBoxControl()
        {
            Appearance = new AppearanceObject(this);
            Items = new CheckedListBoxItemCollection(this);
        }

        internal ObjectCollection BaseItems => base.Items;

        public AppearanceObject Appearance { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public new CheckedListBoxItemCollection Items { get; }
        public int ItemCount => Items.Count;
        /// <summary>
        /// As in ListBoxControl, Descending sorts ascending in this stub, unlike the library.
        /// </summary>
        public SortOrder SortOrder { get { return sortOrder; } set { sortOrder = value; Sorted = value != SortOrder.None; } }
        public string ToolTipTitle { get; set; }
        public ToolTipController ToolTipController { get { return toolTipController; } set { toolTipController = value; ToolTip = toolTip; } }
        public string ToolTip
        {
            get { return toolTip; }
            set
            {
                toolTip = value;
                if (toolTipController == null) toolTipController = new ToolTipController();
                toolTipController.Tip.SetToolTip(this, value);
            }
        }

        // Raised once the item's new state is in place; a state the handler sets stays.
        public new event EventHandler<Controls.ItemCheckEventArgs> ItemCheck;

        protected override void OnItemCheck(System.Windows.Forms.ItemCheckEventArgs e)
        {
            if (checking || Items.Adding) return;
            checking = true;
            SetItemCheckState(e.Index, e.NewValue);
            checking = false;
            ItemCheck?.Invoke(this, new Controls.ItemCheckEventArgs(e.Index, GetItemCheckState(e.Index)));
            e.NewValue = GetItemCheckState(e.Index);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }
}
