// Stand-in for the third-party control library: the editors' Properties objects. They hold
// what the designer code sets and hand what shows on screen on to the Windows Forms control.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : ISupportInitialize
    {
        protected readonly Control Owner;
        bool readOnly;
        BorderStyles borderStyle;

        internal RepositoryItem(Control owner) { Owner = owner; Appearance = new AppearanceObject(owner); }

        // Between BeginInit and EndInit (the designer code) the editor raises no change events.
        internal bool Initializing { get; private set; }
        internal System.Action Initialized;

        public AppearanceObject Appearance { get; }
        public LookAndFeelSettings LookAndFeel { get; } = new LookAndFeelSettings();
        public bool AllowFocused { get; set; } = true;
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();

        public bool ReadOnly
        {
            get { return readOnly; }
            set
            {
                readOnly = value;
                if (Owner is TextBoxBase t) t.ReadOnly = value;
                else if (Owner is UpDownBase u) u.ReadOnly = value;
            }
        }
        public BorderStyles BorderStyle
        {
            get { return borderStyle; }
            set
            {
                borderStyle = value;
                if (Owner is PictureBox p) p.BorderStyle = ToBorder(value);
                else if (Owner is Label l) l.BorderStyle = ToBorder(value);
            }
        }
        internal static System.Windows.Forms.BorderStyle ToBorder(BorderStyles s) =>
            s == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;

        void ISupportInitialize.BeginInit() { Initializing = true; }
        void ISupportInitialize.EndInit() { Initializing = false; Initialized?.Invoke(); }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        internal RepositoryItemCheckEdit(Control owner) : base(owner) { }
        public string Caption { get { return Owner.Text; } set { Owner.Text = value; } }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        TextEditStyles style;

        internal RepositoryItemTextEdit(Control owner) : base(owner) { Mask = new MaskProperties(owner); }

        public List<EditorButton> Buttons { get; } = new List<EditorButton>();
        public MaskProperties Mask { get; }
        public bool ValidateOnEnterKey { get; set; }
        public bool AutoHeight { get; set; } = true;
        public Size PopupStartSize { get; set; }

        public int MaxLength
        {
            get { return (Owner as TextBoxBase)?.MaxLength ?? 0; }
            set { if (Owner is TextBoxBase t) t.MaxLength = value; }
        }
        public char PasswordChar
        {
            get { return (Owner as TextBox)?.PasswordChar ?? '\0'; }
            set { if (Owner is TextBox t) t.PasswordChar = value; }
        }
        public ScrollBars ScrollBars
        {
            get { return (Owner as TextBox)?.ScrollBars ?? ScrollBars.None; }
            set { if (Owner is TextBox t) t.ScrollBars = value; }
        }
        // Without the text editor a value is picked from the list or spun, not typed.
        public TextEditStyles TextEditStyle
        {
            get { return style; }
            set
            {
                style = value;
                if (Owner is ComboBox c) c.DropDownStyle = value == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                else if (Owner is UpDownBase u) u.ReadOnly = value != TextEditStyles.Standard;
            }
        }
    }

    public class RepositoryItemComboBox : RepositoryItemTextEdit
    {
        internal RepositoryItemComboBox(ComboBox owner) : base(owner)
        {
            Items = new ListItemCollection(owner.Items, owner.BeginUpdate, owner.EndUpdate);
        }
        public ListItemCollection Items { get; }
    }

    public class RepositoryItemSpinEdit : RepositoryItemTextEdit
    {
        readonly NumericUpDown spin;
        internal RepositoryItemSpinEdit(NumericUpDown owner) : base(owner) { spin = owner; }

        public decimal MaxValue { get { return spin.Maximum; } set { spin.Maximum = value; } }
        public decimal MinValue { get { return spin.Minimum; } set { spin.Minimum = value; } }
        public bool IsFloatValue { get { return spin.DecimalPlaces > 0; } set { spin.DecimalPlaces = value ? 2 : 0; } }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        readonly PictureBox picture;
        PictureSizeMode sizeMode;
        internal RepositoryItemPictureEdit(PictureBox owner) : base(owner) { picture = owner; }

        /// <summary>
        /// NullText, PictureAlignment and ShowMenu are only held here, unlike DevExpress, which
        /// shows the null text on an empty editor and offers its context menu when ShowMenu is set.
        /// </summary>
        public string NullText { get; set; }
        public ContentAlignment PictureAlignment { get; set; }
        public bool ShowMenu { get; set; }
        public PictureSizeMode SizeMode
        {
            get { return sizeMode; }
            // Every size mode is shown as Zoom in this stub, while DevExpress draws the picture by
            // the mode chosen (clip, stretch, zoom and so on).
            set { sizeMode = value; picture.SizeMode = PictureBoxSizeMode.Zoom; }
        }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        readonly ProgressBar bar;
        ProgressViewStyle viewStyle;
        Color endColor;
        internal RepositoryItemProgressBar(ProgressBar owner) : base(owner) { bar = owner; }

        public int Maximum { get { return bar.Maximum; } set { bar.Maximum = value; } }
        public int Step { get { return bar.Step; } set { bar.Step = value; } }
        /// <summary>
        /// PercentView, ShowTitle and StartColor are only held, so no title or percentage is drawn
        /// on the bar, unlike DevExpress, which shows the title when ShowTitle is set.
        /// </summary>
        public bool PercentView { get; set; } = true;
        public bool ShowTitle { get; set; }
        public Color StartColor { get; set; }
        public Color EndColor { get { return endColor; } set { endColor = value; bar.ForeColor = value; } }
        public ProgressViewStyle ProgressViewStyle
        {
            get { return viewStyle; }
            set { viewStyle = value; bar.Style = value == ProgressViewStyle.Broken ? ProgressBarStyle.Blocks : ProgressBarStyle.Continuous; }
        }
    }
}
