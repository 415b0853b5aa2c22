// Stand-in for DevExpress XtraEditors: plain WinForms controls with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    /// <summary>A plain Form with a (kept, not drawn) skin setting.</summary>
    public class XtraForm : Form
    {
        /// <summary>
        /// The skin set through LookAndFeel is only stored, and the form paints as a plain WinForms
        /// Form. DevExpress XtraForm, by contrast, draws its title bar and background in the chosen
        /// skin.
        /// </summary>
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
    }

    /// <summary>A text label.</summary>
    public class LabelControl : System.Windows.Forms.Label
    {
        private readonly AppearanceObject appearance = new AppearanceObject();
        private LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        private string toolTip;
        private System.Windows.Forms.ToolTip tip;

        public LabelControl()
        {
            AutoSize = true;
            appearance.Changed += delegate { ApplyAppearance(); };
        }

        public AppearanceObject Appearance { get { return appearance; } }

        public LabelAutoSizeMode AutoSizeMode
        {
            get { return autoSizeMode; }
            set
            {
                autoSizeMode = value;
                AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
                FitHeight();
            }
        }

        /// <summary>Hint text shown when the mouse rests on the label.</summary>
        public string ToolTip
        {
            get { return toolTip; }
            set
            {
                toolTip = value;
                if (tip == null) tip = new System.Windows.Forms.ToolTip();
                tip.SetToolTip(this, value ?? "");
            }
        }

        private void ApplyAppearance()
        {
            appearance.ApplyTo(this);
            TextAlign = appearance.TextOptions.ToContentAlignment(ContentAlignment.TopLeft);
        }

        private void FitHeight()
        {
            if (autoSizeMode != LabelAutoSizeMode.Vertical || Width <= 0) return;
            var size = TextRenderer.MeasureText(Text ?? "", Font, new Size(Width, int.MaxValue), TextFormatFlags.WordBreak);
            if (size.Height > 0) Height = size.Height + Padding.Vertical;
        }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); FitHeight(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); FitHeight(); }

        protected override void Dispose(bool disposing)
        {
            if (disposing && tip != null) tip.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A push button (a WinForms Button, so it serves as AcceptButton/CancelButton).</summary>
    public class SimpleButton : Button, IButtonControl
    {
        private readonly AppearanceObject appearance = new AppearanceObject();
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
        private string toolTip;
        private System.Windows.Forms.ToolTip tip;

        public SimpleButton()
        {
            UseVisualStyleBackColor = true;
            appearance.Changed += delegate { appearance.ApplyTo(this); };
        }

        public AppearanceObject Appearance { get { return appearance; } }
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }

        public string ToolTip
        {
            get { return toolTip; }
            set
            {
                toolTip = value;
                if (tip == null) tip = new System.Windows.Forms.ToolTip();
                tip.SetToolTip(this, value ?? "");
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && tip != null) tip.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A one-line text editor.</summary>
    public class TextEdit : TextBox
    {
        private readonly RepositoryItemTextEdit properties;

        public TextEdit() : this(new RepositoryItemTextEdit()) { }

        internal TextEdit(RepositoryItemTextEdit properties)
        {
            this.properties = properties;
            properties.Attach(this);
        }

        public RepositoryItemTextEdit Properties { get { return properties; } }

        /// <summary>The edited value (the text).</summary>
        public object EditValue
        {
            // Reading gives back the text. A number or date set here therefore comes back as a
            // string, and null or DBNull comes back as an empty string. A DevExpress TextEdit
            // instead keeps the assigned object in EditValue.
            get { return Text; }
            set { Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        }

        public event EventHandler EditValueChanged;

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            var h = EditValueChanged;
            if (h != null) h(this, EventArgs.Empty);
        }
    }

    /// <summary>A text box with buttons at its right; a click on the box or a button raises Click and ButtonClick.</summary>
    public class ButtonEdit : Control
    {
        private readonly RepositoryItemButtonEdit properties = new RepositoryItemButtonEdit();
        private readonly TextBox box = new TextBox();
        private readonly FlowLayoutPanel buttonPanel = new FlowLayoutPanel();

        public ButtonEdit()
        {
            box.Dock = DockStyle.Fill;
            box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            buttonPanel.Dock = DockStyle.Right;
            buttonPanel.AutoSize = true;
            buttonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            buttonPanel.WrapContents = false;
            buttonPanel.Margin = Padding.Empty;
            buttonPanel.Padding = Padding.Empty;
            Controls.Add(box);
            Controls.Add(buttonPanel);
            Size = new Size(100, 20);
            box.TextChanged += delegate { base.Text = box.Text; OnEditValueChanged(); };
            box.Click += delegate { OnClick(EventArgs.Empty); };
            box.KeyDown += delegate (object s, KeyEventArgs e) { OnKeyDown(e); };
            box.KeyPress += delegate (object s, KeyPressEventArgs e) { OnKeyPress(e); };
            properties.Buttons.Changed += delegate { BuildButtons(); };
            properties.Appearance.Changed += delegate { properties.Appearance.ApplyTo(box); };
            properties.ReadOnlyChanged += delegate { box.ReadOnly = properties.ReadOnly; };
        }

        public RepositoryItemButtonEdit Properties { get { return properties; } }

        public override string Text
        {
            get { return box.Text; }
            set { box.Text = value; }
        }

        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;

        private void OnEditValueChanged()
        {
            var h = EditValueChanged;
            if (h != null) h(this, EventArgs.Empty);
        }

        public new bool Focus() { return box.Focus(); }

        private void BuildButtons()
        {
            foreach (Control c in buttonPanel.Controls) c.Dispose();
            buttonPanel.Controls.Clear();
            foreach (EditorButton eb in properties.Buttons)
            {
                // EditorButton.Kind is never read, so any button with no Caption shows three dots
                // whatever its kind. DevExpress instead draws the predefined glyph for each kind,
                // such as a cross for Close or an arrow for Down.
                var button = new Button
                {
                    Text = string.IsNullOrEmpty(eb.Caption) ? "..." : eb.Caption,
                    Image = eb.Image,
                    Width = 24,
                    Height = Math.Max(18, box.PreferredHeight),
                    Margin = Padding.Empty,
                    Visible = eb.Visible,
                    Enabled = eb.Enabled,
                    Tag = eb,
                };
                var captured = eb;
                button.Click += delegate
                {
                    OnClick(EventArgs.Empty);
                    var h = ButtonClick;
                    if (h != null) h(this, new ButtonPressedEventArgs(captured));
                };
                buttonPanel.Controls.Add(button);
            }
        }
    }

    /// <summary>A check box; Properties.Caption is its text.</summary>
    public class CheckEdit : CheckBox
    {
        private readonly RepositoryItemCheckEdit properties = new RepositoryItemCheckEdit();

        public CheckEdit()
        {
            properties.Attach(this);
        }

        public RepositoryItemCheckEdit Properties { get { return properties; } }

        public event EventHandler EditValueChanged;

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            var h = EditValueChanged;
            if (h != null) h(this, EventArgs.Empty);
        }
    }

    /// <summary>A set of radio buttons built from Properties.Items.</summary>
    public class RadioGroup : Control
    {
        private readonly RepositoryItemRadioGroup properties = new RepositoryItemRadioGroup();
        private readonly List<RadioButton> buttons = new List<RadioButton>();
        private int selectedIndex = -1;
        private bool building;

        public RadioGroup()
        {
            Size = new Size(100, 96);
            properties.Items.Changed += delegate { BuildButtons(); };
            properties.Appearance.Changed += delegate { properties.Appearance.ApplyTo(this); };
        }

        public RepositoryItemRadioGroup Properties { get { return properties; } }

        public event EventHandler SelectedIndexChanged;
        public event EventHandler EditValueChanged;

        public int SelectedIndex
        {
            get { return selectedIndex; }
            set
            {
                if (value < -1 || value >= properties.Items.Count) value = -1;
                if (selectedIndex == value) return;
                selectedIndex = value;
                building = true;
                for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == value;
                building = false;
                var h = SelectedIndexChanged;
                if (h != null) h(this, EventArgs.Empty);
                var h2 = EditValueChanged;
                if (h2 != null) h2(this, EventArgs.Empty);
            }
        }

        /// <summary>The Value of the chosen item; setting it chooses the item with that value.</summary>
        public object EditValue
        {
            get { return selectedIndex >= 0 ? properties.Items[selectedIndex].Value : null; }
            set { SelectedIndex = properties.Items.IndexOfValue(value); pendingValue = selectedIndex < 0 ? value : null; }
        }
        private object pendingValue;

        private void BuildButtons()
        {
            building = true;
            SuspendLayout();
            foreach (var b in buttons) { Controls.Remove(b); b.Dispose(); }
            buttons.Clear();
            int count = properties.Items.Count;
            if (pendingValue != null && selectedIndex < 0)
            {
                int idx = properties.Items.IndexOfValue(pendingValue);
                if (idx >= 0) { selectedIndex = idx; pendingValue = null; }
            }
            int rowHeight = count > 0 ? Math.Max(18, (ClientSize.Height - 4) / count) : 18;
            for (int i = 0; i < count; i++)
            {
                var item = properties.Items[i];
                var rb = new RadioButton
                {
                    Text = item.Description,
                    Enabled = item.Enabled,
                    Location = new Point(6, 2 + i * rowHeight),
                    Size = new Size(Math.Max(20, ClientSize.Width - 12), rowHeight),
                    Anchor = AnchorStyles.Left | AnchorStyles.Top | AnchorStyles.Right,
                    Checked = i == selectedIndex,
                    Tag = i,
                };
                rb.CheckedChanged += OnButtonChecked;
                buttons.Add(rb);
                Controls.Add(rb);
            }
            ResumeLayout();
            building = false;
        }

        private void OnButtonChecked(object sender, EventArgs e)
        {
            var rb = (RadioButton)sender;
            if (building || !rb.Checked) return;
            SelectedIndex = (int)rb.Tag;
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (buttons.Count > 0 && !building) BuildButtons();
        }
    }

    /// <summary>A picture box.</summary>
    public class PictureEdit : System.Windows.Forms.PictureBox
    {
        private readonly RepositoryItemPictureEdit properties = new RepositoryItemPictureEdit();

        public PictureEdit()
        {
            SizeMode = PictureBoxSizeMode.Zoom;
            properties.SizeModeChanged += delegate { SizeMode = properties.ToPictureBoxSizeMode(); };
            properties.Appearance.Changed += delegate { properties.Appearance.ApplyTo(this); };
        }

        public RepositoryItemPictureEdit Properties { get { return properties; } }
    }

    /// <summary>A panel with an optional border.</summary>
    public class PanelControl : Panel, ISupportInitialize
    {
        private readonly AppearanceObject appearance = new AppearanceObject();

        public PanelControl()
        {
            base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            appearance.Changed += delegate { appearance.ApplyTo(this); };
        }

        public bool FireScrollEventOnMouseWheel { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A panel with a caption band at its top.</summary>
    public class GroupControl : Panel, ISupportInitialize
    {
        private const int CaptionHeight = 20;
        private readonly AppearanceObject appearance = new AppearanceObject();
        private readonly AppearanceObject appearanceCaption = new AppearanceObject();
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();

        public GroupControl()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            Padding = new Padding(2, CaptionHeight + 1, 2, 2);
            appearance.Changed += delegate { appearance.ApplyTo(this); Invalidate(); };
            appearanceCaption.Changed += delegate { Invalidate(); };
        }

        public AppearanceObject Appearance { get { return appearance; } }
        public AppearanceObject AppearanceCaption { get { return appearanceCaption; } }
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        public bool ShowCaption { get; set; } = true;

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var border = SystemColors.ControlDark;
            using (var pen = new Pen(border))
                g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1);
            if (!ShowCaption) return;
            var band = new Rectangle(1, 1, Width - 2, CaptionHeight - 1);
            var bandColor = appearanceCaption.HasBackColor ? appearanceCaption.BackColor : SystemColors.ControlLight;
            using (var b = new SolidBrush(bandColor)) g.FillRectangle(b, band);
            using (var pen = new Pen(border)) g.DrawLine(pen, 1, CaptionHeight, Width - 2, CaptionHeight);
            var font = appearanceCaption.HasFont ? appearanceCaption.Font : Font;
            var color = appearanceCaption.HasForeColor ? appearanceCaption.ForeColor : ForeColor;
            if (!Enabled) color = SystemColors.GrayText;
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine;
            if (appearanceCaption.TextOptions.HAlignment == HorzAlignment.Center) flags |= TextFormatFlags.HorizontalCenter;
            else if (appearanceCaption.TextOptions.HAlignment == HorzAlignment.Far) flags |= TextFormatFlags.Right;
            var textRect = new Rectangle(band.X + 4, band.Y, band.Width - 8, band.Height);
            TextRenderer.DrawText(g, Text ?? "", font, textRect, color, flags);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003, Default }
    public enum ButtonPredefines { Ellipsis, Glyph, Close, Right, Left, Up, Down, OK, Plus, Minus, Delete, Undo, Redo, Search, Clear, Combo }

    /// <summary>One button of a ButtonEdit.</summary>
    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; Visible = true; Enabled = true; }
        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; }
        public Image Image { get; set; }
        public bool Visible { get; set; }
        public bool Enabled { get; set; }
    }

    public class EditorButtonCollection : CollectionBase
    {
        public event EventHandler Changed;
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) List.Add(b); }
        protected override void OnInsertComplete(int index, object value) { OnChanged(); }
        protected override void OnRemoveComplete(int index, object value) { OnChanged(); }
        protected override void OnClearComplete() { OnChanged(); }
        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; private set; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    /// <summary>One choice of a RadioGroup.</summary>
    public class RadioGroupItem
    {
        private string description;
        internal event EventHandler Changed;

        public RadioGroupItem(object value, string description) { Value = value; this.description = description; Enabled = true; }

        public object Value { get; set; }
        public bool Enabled { get; set; }

        public string Description
        {
            get { return description; }
            set { description = value; var h = Changed; if (h != null) h(this, EventArgs.Empty); }
        }
    }

    public class RadioGroupItemCollection : CollectionBase
    {
        public event EventHandler Changed;
        public RadioGroupItem this[int index] { get { return (RadioGroupItem)List[index]; } }
        public void AddRange(RadioGroupItem[] items) { foreach (var i in items) List.Add(i); }
        public int IndexOfValue(object value)
        {
            for (int i = 0; i < Count; i++)
            {
                var v = this[i].Value;
                if (Equals(v, value)) return i;
                if (v != null && value != null && v.ToString() == value.ToString()) return i;
            }
            return -1;
        }
        protected override void OnInsertComplete(int index, object value) { ((RadioGroupItem)value).Changed += ItemChanged; OnChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((RadioGroupItem)value).Changed -= ItemChanged; OnChanged(); }
        protected override void OnClearComplete() { OnChanged(); }
        private void ItemChanged(object sender, EventArgs e) { OnChanged(); }
        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Editor settings shared by an editor and its Properties.</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        private readonly AppearanceObject appearance = new AppearanceObject();
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
        private bool readOnly;

        public RepositoryItem() { AutoHeight = true; }

        public string Name { get; set; }
        public AppearanceObject Appearance { get { return appearance; } }
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        public BorderStyles BorderStyle { get; set; }
        public bool AutoHeight { get; set; }

        internal event EventHandler ReadOnlyChanged;
        public bool ReadOnly
        {
            get { return readOnly; }
            set { readOnly = value; var h = ReadOnlyChanged; if (h != null) h(this, EventArgs.Empty); }
        }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private TextEdit owner;

        internal void Attach(TextEdit edit)
        {
            owner = edit;
            Appearance.Changed += delegate
            {
                Appearance.ApplyTo(owner);
                if (Appearance.HasHAlignment) owner.TextAlign = Appearance.TextOptions.ToHorizontalAlignment();
            };
            ReadOnlyChanged += delegate { owner.ReadOnly = ReadOnly; };
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit { }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        private readonly EditorButtonCollection buttons = new EditorButtonCollection();
        public EditorButtonCollection Buttons { get { return buttons; } }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private CheckEdit owner;
        private string caption;

        internal void Attach(CheckEdit edit)
        {
            owner = edit;
            Appearance.Changed += delegate { Appearance.ApplyTo(owner); };
            ReadOnlyChanged += delegate { owner.AutoCheck = !ReadOnly; };
        }

        /// <summary>The text shown next to the box.</summary>
        public string Caption
        {
            get { return owner != null ? owner.Text : caption; }
            set { caption = value; if (owner != null) owner.Text = value; }
        }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        private readonly RadioGroupItemCollection items = new RadioGroupItemCollection();
        public RadioGroupItemCollection Items { get { return items; } }
    }

    public enum PictureSizeMode { Clip, Stretch, Zoom, Squeeze, StretchHorizontal, StretchVertical }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        private PictureSizeMode sizeMode = PictureSizeMode.Zoom;
        internal event EventHandler SizeModeChanged;

        /// <summary>
        /// Squeeze maps to CenterImage, which never shrinks a picture larger than the box, while
        /// DevExpress Squeeze shrinks such a picture proportionally to fit. StretchHorizontal and
        /// StretchVertical both map to StretchImage here, so the picture stretches in both
        /// directions instead of one.
        /// </summary>
        internal PictureBoxSizeMode ToPictureBoxSizeMode()
        {
            switch (sizeMode)
            {
                case PictureSizeMode.Clip: return PictureBoxSizeMode.Normal;
                case PictureSizeMode.Stretch:
                case PictureSizeMode.StretchHorizontal:
                case PictureSizeMode.StretchVertical: return PictureBoxSizeMode.StretchImage;
                case PictureSizeMode.Squeeze: return PictureBoxSizeMode.CenterImage;
                default: return PictureBoxSizeMode.Zoom;
            }
        }
    }

    public class RepositoryItemCollection : CollectionBase
    {
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) List.Add(i); }
    }
}
