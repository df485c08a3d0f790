// Stand-in for the third-party control library: its shared types (appearances, image
// collections, tool tips, look and feel). Only what 002_PCShutdown uses; the Windows Forms
// controls beneath do the work, and no skins are drawn.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.IO;
using System.Windows.Forms;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat }

    // Skins are not drawn: the settings are held and Windows Forms' own look is shown.
    public class LookAndFeelSettings
    {
        public string SkinName { get; set; }
        public LookAndFeelStyle Style { get; set; }
        public bool UseDefaultLookAndFeel { get; set; } = true;
    }
}

namespace DevExpress.Utils
{
    public enum FormatType { DateTime, Custom }
    public enum HorzAlignment { Near, Center, Far }
    public enum VertAlignment { Center }
    public enum WordWrap { Wrap, NoWrap }
    public enum ToolTipIconType { Hand }

    public class FormatInfo
    {
        public string FormatString { get; set; }
        public FormatType FormatType { get; set; }
    }

    /// <summary>
    /// The Use flags are only held here, and colours and fonts reach the control whatever they say,
    /// unlike DevExpress, where a setting counts only while its Use flag is true.
    /// </summary>
    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class TextOptions
    {
        readonly Control target;
        HorzAlignment h;
        internal TextOptions(Control target) { this.target = target; }

        public HorzAlignment HAlignment
        {
            get { return h; }
            set
            {
                h = value;
                var a = value == HorzAlignment.Far ? HorizontalAlignment.Right : value == HorzAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
                if (target is TextBox t) t.TextAlign = a;
                // Mono's up-down box shows no text at all when right-aligned: it stays left.
                else if (target is UpDownBase u && a != HorizontalAlignment.Right) u.TextAlign = a;
                else if (target is Label l) l.TextAlign = a == HorizontalAlignment.Right ? ContentAlignment.MiddleRight : a == HorizontalAlignment.Center ? ContentAlignment.MiddleCenter : ContentAlignment.MiddleLeft;
            }
        }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
    }

    // Colours and fonts set here are handed on to the control they belong to (if any).
    public class AppearanceObject
    {
        readonly Control target;
        Color backColor, backColor2, foreColor;
        Font font;

        public AppearanceObject(Control target = null) { this.target = target; TextOptions = new TextOptions(target); }

        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; }
        public Color BorderColor { get; set; }
        public LinearGradientMode GradientMode { get; set; }

        public Color BackColor
        {
            get { return backColor; }
            set
            {
                backColor = value;
                // Only some controls can show a transparent background.
                if (target != null && (value.A == 255 || target is Panel || target is PictureBox || target is Label)) target.BackColor = value;
            }
        }
        /// <summary>
        /// No gradient is drawn in this stub: BackColor2 and GradientMode only repaint or are held,
        /// while DevExpress fills from BackColor to BackColor2 in the gradient mode's direction.
        /// </summary>
        public Color BackColor2 { get { return backColor2; } set { backColor2 = value; target?.Invalidate(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; if (target != null) target.ForeColor = value; } }
        public Font Font { get { return font; } set { font = value; if (target != null) target.Font = value; } }
    }

    // One image strip (PNG, JPEG, ...): the images side by side, each ImageSize wide.
    [TypeConverter(typeof(ImageCollectionStreamerConverter))]
    public class ImageCollectionStreamer
    {
        public ImageCollectionStreamer(byte[] data) { Data = data; }
        internal byte[] Data { get; }
    }

    class ImageCollectionStreamerConverter : TypeConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) =>
            sourceType == typeof(byte[]) || base.CanConvertFrom(context, sourceType);
        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value) =>
            value is byte[] b ? new ImageCollectionStreamer(b) : base.ConvertFrom(context, culture, value);
    }

    public class ImageCollection : Component, ISupportInitialize
    {
        Size size = new Size(16, 16);
        ImageCollectionStreamer stream;

        public ImageCollection(IContainer container) { container?.Add(this); }

        public List<Image> Images { get; } = new List<Image>();
        public Size ImageSize { get { return size; } set { size = value; Split(); } }
        public ImageCollectionStreamer ImageStream { get { return stream; } set { stream = value; Split(); } }

        void Split()
        {
            Images.Clear();
            if (stream == null || size.Width <= 0) return;
            using (var strip = new Bitmap(new MemoryStream(stream.Data)))
                for (int x = 0; x + size.Width <= strip.Width; x += size.Width)
                {
                    var image = new Bitmap(size.Width, Math.Min(size.Height, strip.Height));
                    using (var g = Graphics.FromImage(image))
                        g.DrawImage(strip, new Rectangle(Point.Empty, image.Size), new Rectangle(x, 0, image.Width, image.Height), GraphicsUnit.Pixel);
                    Images.Add(image);
                }
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    // Shows the tool tips of the controls that name it, through a Windows Forms tool tip.
    public class ToolTipController : Component
    {
        internal readonly ToolTip Tip = new ToolTip();

        internal ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }

        /// <summary>
        /// These appearances are held but never handed to the Windows Forms tool tip, unlike
        /// DevExpress, which draws its tips with them.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public int AutoPopDelay { get { return Tip.AutoPopDelay; } set { Tip.AutoPopDelay = value; } }

        protected override void Dispose(bool disposing) { if (disposing) Tip.Dispose(); base.Dispose(disposing); }
    }
}
