// Stand-in for DevExpress Utils, Data and LookAndFeel: plain WinForms helpers with only the members this program calls.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum HorzAlignment { Default, Near, Center, Far }

    /// <summary>Which appearance values are meant to be used.</summary>
    public class AppearanceOptions
    {
        private readonly AppearanceObject owner;
        private bool useBackColor, useForeColor, useFont, useBorderColor, useTextOptions;
        internal AppearanceOptions(AppearanceObject owner) { this.owner = owner; }
        public bool UseBackColor { get { return useBackColor; } set { useBackColor = value; owner.OnChanged(); } }
        public bool UseForeColor { get { return useForeColor; } set { useForeColor = value; owner.OnChanged(); } }
        public bool UseFont { get { return useFont; } set { useFont = value; owner.OnChanged(); } }
        public bool UseBorderColor { get { return useBorderColor; } set { useBorderColor = value; owner.OnChanged(); } }
        public bool UseTextOptions { get { return useTextOptions; } set { useTextOptions = value; owner.OnChanged(); } }
    }

    public class TextOptions
    {
        private readonly AppearanceObject owner;
        private HorzAlignment hAlignment;
        internal TextOptions(AppearanceObject owner) { this.owner = owner; }
        public HorzAlignment HAlignment { get { return hAlignment; } set { hAlignment = value; owner.OnChanged(); } }

        internal ContentAlignment ToContentAlignment(ContentAlignment fallback)
        {
            switch (hAlignment)
            {
                case HorzAlignment.Near: return ContentAlignment.MiddleLeft;
                case HorzAlignment.Center: return ContentAlignment.MiddleCenter;
                case HorzAlignment.Far: return ContentAlignment.MiddleRight;
                default: return fallback;
            }
        }

        internal HorizontalAlignment ToHorizontalAlignment()
        {
            switch (hAlignment)
            {
                case HorzAlignment.Center: return HorizontalAlignment.Center;
                case HorzAlignment.Far: return HorizontalAlignment.Right;
                default: return HorizontalAlignment.Left;
            }
        }
    }

    /// <summary>Colours, font and text alignment of one visual element; owners listen to Changed and apply it.</summary>
    public class AppearanceObject
    {
        private Color backColor = Color.Empty, backColor2 = Color.Empty, foreColor = Color.Empty, borderColor = Color.Empty;
        private Font font;
        private LinearGradientMode gradientMode;

        public AppearanceObject()
        {
            Options = new AppearanceOptions(this);
            TextOptions = new TextOptions(this);
        }

        public event EventHandler Changed;
        internal void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public AppearanceOptions Options { get; private set; }
        public TextOptions TextOptions { get; private set; }
        public Color BackColor { get { return backColor; } set { backColor = value; OnChanged(); } }
        public Color BackColor2 { get { return backColor2; } set { backColor2 = value; OnChanged(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; OnChanged(); } }
        public Color BorderColor { get { return borderColor; } set { borderColor = value; OnChanged(); } }
        public Font Font { get { return font; } set { font = value; OnChanged(); } }
        public LinearGradientMode GradientMode { get { return gradientMode; } set { gradientMode = value; OnChanged(); } }

        // A colour counts when it was set (DevExpress's designers also set the matching Use* flag).
        internal bool HasBackColor { get { return !backColor.IsEmpty; } }
        internal bool HasForeColor { get { return !foreColor.IsEmpty; } }
        internal bool HasFont { get { return font != null; } }
        internal bool HasHAlignment { get { return TextOptions.HAlignment != HorzAlignment.Default; } }

        /// <summary>Applies the set colours and font to a plain control.</summary>
        internal void ApplyTo(Control c)
        {
            if (c == null) return;
            if (HasBackColor && backColor.A == 255) c.BackColor = backColor;
            if (HasForeColor) c.ForeColor = foreColor;
            if (HasFont) c.Font = font;
        }
    }

    public class ImageCollectionStreamer { }

    /// <summary>A list of images (backed by a WinForms ImageList).</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        private readonly ImageList list = new ImageList { ColorDepth = ColorDepth.Depth32Bit, ImageSize = new Size(16, 16) };
        private ImageCollectionStreamer imageStream;

        public ImageCollection(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }

        public ImageList.ImageCollection Images { get { return list.Images; } }
        /// <summary>
        /// Setting ImageStream only stores the streamer here and loads nothing from it, so Images
        /// stays empty unless filled in code; DevExpress reads the saved images out of the stream
        /// into the collection.
        /// </summary>
        public ImageCollectionStreamer ImageStream { get { return imageStream; } set { imageStream = value; } }
        public Size ImageSize { get { return list.ImageSize; } set { list.ImageSize = value; } }

        /// <summary>The image at index, or null when out of range.</summary>
        internal Image GetImage(int index)
        {
            return index >= 0 && index < list.Images.Count ? list.Images[index] : null;
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing) list.Dispose();
            base.Dispose(disposing);
        }
    }
}

namespace DevExpress.Data
{
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    /// <summary>Skin settings. Plain WinForms draws no skins, so the values are only kept.</summary>
    public class UserLookAndFeel
    {
        public UserLookAndFeel() { SkinName = "DevExpress Style"; UseDefaultLookAndFeel = true; Style = LookAndFeelStyle.Skin; }
        public string SkinName { get; set; }
        public bool UseDefaultLookAndFeel { get; set; }
        public LookAndFeelStyle Style { get; set; }

        private static readonly UserLookAndFeel defaultLookAndFeel = new UserLookAndFeel();
        public static UserLookAndFeel Default { get { return defaultLookAndFeel; } }
    }

    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }
        public UserLookAndFeel LookAndFeel { get { return UserLookAndFeel.Default; } }
    }
}
