// Stand-in for DevExpress XtraBars: bars, items and popup menus as plain WinForms ToolStrips, with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum MenuDrawMode { Default, SmallImagesText, LargeImagesText, LargeImagesTextDescription }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }

    [Flags]
    public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8, KeyTip = 16 }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; private set; }
        public BarItemLink Link { get; private set; }
    }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    /// <summary>Whoever holds items in its Items and raises its own ItemClick for them (BarManager, RibbonControl).</summary>
    internal interface IBarItemOwner
    {
        void RaiseItemClick(ItemClickEventArgs e);
    }

    /// <summary>A command shown as a button or menu entry wherever a link to it is placed.</summary>
    public class BarItem : Component
    {
        private string caption, description, hint;
        private Image glyph, largeGlyph;
        private bool enabled = true;
        private BarItemVisibility visibility = BarItemVisibility.Always;
        private int imageIndex = -1, largeImageIndex = -1;
        private BarItemLinkAlignment alignment;

        /// <summary>Raised when anything that shows on screen changes.</summary>
        internal event EventHandler Changed;
        internal IBarItemOwner Owner;

        protected void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public event ItemClickEventHandler ItemClick;

        public string Caption { get { return caption; } set { caption = value; OnChanged(); } }
        public string Description { get { return description; } set { description = value; OnChanged(); } }
        public string Hint { get { return hint; } set { hint = value; OnChanged(); } }
        public Image Glyph { get { return glyph; } set { glyph = value; OnChanged(); } }
        public Image LargeGlyph { get { return largeGlyph; } set { largeGlyph = value; OnChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnChanged(); } }
        public BarItemVisibility Visibility { get { return visibility; } set { visibility = value; OnChanged(); } }
        public int ImageIndex { get { return imageIndex; } set { imageIndex = value; OnChanged(); } }
        public int LargeImageIndex { get { return largeImageIndex; } set { largeImageIndex = value; OnChanged(); } }
        public BarItemLinkAlignment Alignment { get { return alignment; } set { alignment = value; OnChanged(); } }
        public int Id { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public BorderStyles Border { get; set; }
        public Ribbon.RibbonItemStyles RibbonStyle { get; set; }

        internal bool IsShown { get { return visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime; } }

        /// <summary>Raises ItemClick on the item, then on its owner (BarManager or RibbonControl).</summary>
        public void PerformClick() { PerformClick(null); }

        internal void PerformClick(BarItemLink link)
        {
            if (!enabled) return;
            var e = new ItemClickEventArgs(this, link);
            OnClick(e);
            var h = ItemClick;
            if (h != null) h(this, e);
            if (Owner != null) Owner.RaiseItemClick(e);
        }

        protected virtual void OnClick(ItemClickEventArgs e) { }
    }

    public class BarButtonItem : BarItem
    {
        private bool down;
        public BarButtonStyle ButtonStyle { get; set; }
        /// <summary>Shows pressed.</summary>
        public bool Down { get { return down; } set { down = value; OnChanged(); } }

        protected override void OnClick(ItemClickEventArgs e)
        {
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown) Down = !Down;
        }
    }

    public class BarStaticItem : BarItem
    {
        public StringAlignment TextAlignment { get; set; }
    }

    /// <summary>An item that holds other items' links (shown as a drop-down).</summary>
    public class BarLinkContainerItem : BarItem
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        private readonly LinksInfo linksPersistInfo;
        public BarLinkContainerItem()
        {
            linksPersistInfo = new LinksInfo(itemLinks);
            itemLinks.Changed += delegate { OnChanged(); };
        }
        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
        public LinksInfo LinksPersistInfo { get { return linksPersistInfo; } }
        public MenuDrawMode MenuDrawMode { get; set; }
    }

    public class BarSubItem : BarLinkContainerItem { }

    public class BarButtonGroup : BarLinkContainerItem { }

    /// <summary>One placement of an item in a bar, menu or ribbon group.</summary>
    public class BarItemLink
    {
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; private set; }
        public bool BeginGroup { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class BarItemLinkCollection : CollectionBase
    {
        public event EventHandler Changed;
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = new BarItemLink(item, beginGroup);
            List.Add(link);
            return link;
        }
        protected override void OnInsertComplete(int index, object value) { OnChanged(); }
        protected override void OnRemoveComplete(int index, object value) { OnChanged(); }
        protected override void OnClearComplete() { OnChanged(); }
        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }
    }

    /// <summary>Designer-saved description of one link; added to a bar or menu through LinksPersistInfo.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle)
            : this(item, false) { UserDefine = userDefine; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, bool mostRecentlyUsed, BarItem item, bool beginGroup)
            : this(item, beginGroup) { UserDefine = userDefine; }
        /// <summary>
        /// In this stub the keyTip, visible, mostRecentlyUsed, width and glyph arguments are
        /// dropped, so a link saved as hidden still shows and keeps its item's own glyph;
        /// DevExpress applies these settings to the link.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string keyTip, bool beginGroup, bool visible,
            bool mostRecentlyUsed, int width, Image glyph, BarItemPaintStyle paintStyle)
            : this(item, beginGroup) { UserDefine = userDefine; PaintStyle = paintStyle; }

        public BarItem Item { get; private set; }
        public bool BeginGroup { get; private set; }
        public BarLinkUserDefines UserDefine { get; private set; }
        public BarItemPaintStyle PaintStyle { get; private set; }
    }

    /// <summary>LinksPersistInfo: adding entries places links to their items.</summary>
    public class LinksInfo : CollectionBase
    {
        private readonly BarItemLinkCollection target;
        internal LinksInfo(BarItemLinkCollection target) { this.target = target; }
        public void AddRange(LinkPersistInfo[] infos) { foreach (var i in infos) List.Add(i); }
        protected override void OnInsertComplete(int index, object value)
        {
            var info = (LinkPersistInfo)value;
            if (info.Item != null) target.Add(info.Item, info.BeginGroup);
        }
    }

    public class BarManagerCategory
    {
        public BarManagerCategory(string name, Guid guid) { Name = name; Guid = guid; }
        public string Name { get; set; }
        public Guid Guid { get; set; }
    }

    public class BarManagerCategoryCollection : CollectionBase
    {
        public void AddRange(BarManagerCategory[] cs) { foreach (var c in cs) List.Add(c); }
    }

    /// <summary>Items of a BarManager or RibbonControl; adding an item makes the holder raise its ItemClick.</summary>
    public class BarItems : CollectionBase
    {
        private readonly IBarItemOwner owner;
        internal BarItems(IBarItemOwner owner) { this.owner = owner; }
        public BarItem this[int index] { get { return (BarItem)List[index]; } }
        public int Add(BarItem item) { return List.Add(item); }
        public void AddRange(BarItem[] items) { foreach (var i in items) if (i != null) List.Add(i); }
        protected override void OnInsertComplete(int index, object value) { ((BarItem)value).Owner = owner; }
    }

    public class BarOptions
    {
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
    }

    /// <summary>A toolbar (or main menu, or status bar) of a BarManager.</summary>
    public class Bar
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        private readonly LinksInfo linksPersistInfo;
        private bool visible = true;
        private string text;
        internal event EventHandler Changed;
        internal BarManager Manager;

        public Bar()
        {
            linksPersistInfo = new LinksInfo(itemLinks);
            OptionsBar = new BarOptions();
            DockStyle = BarDockStyle.Top;
            itemLinks.Changed += delegate { OnChanged(); };
        }

        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public string BarName { get; set; }
        public string Text { get { return text; } set { text = value; OnChanged(); } }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; }
        public Point FloatLocation { get; set; }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
        public BarOptions OptionsBar { get; private set; }
        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
        public LinksInfo LinksPersistInfo { get { return linksPersistInfo; } }
    }

    public class Bars : CollectionBase
    {
        private readonly BarManager manager;
        internal Bars(BarManager manager) { this.manager = manager; }
        public void AddRange(Bar[] bars) { foreach (var b in bars) List.Add(b); }
        protected override void OnInsertComplete(int index, object value)
        {
            var bar = (Bar)value;
            bar.Manager = manager;
            bar.Changed += manager.OnBarChanged;
            manager.OnBarChanged(bar, EventArgs.Empty);
        }
    }

    /// <summary>Marks a side (Dock) of the form where the manager's bars sit.</summary>
    public class BarDockControl : Panel
    {
        public BarDockControl()
        {
            CausesValidation = false;
            TabStop = false;
        }

        /// <summary>Height (or width) follows the bars placed in it.</summary>
        internal void FitToContent()
        {
            int size = 0;
            foreach (Control c in Controls)
                if (c.Visible) size += (Dock == System.Windows.Forms.DockStyle.Left || Dock == System.Windows.Forms.DockStyle.Right) ? c.Width : c.Height;
            if (Dock == System.Windows.Forms.DockStyle.Left || Dock == System.Windows.Forms.DockStyle.Right) Width = size;
            else Height = size;
        }
    }

    public class BarDockControls : CollectionBase
    {
        public int Add(BarDockControl c) { return List.Add(c); }
    }

    public class BarControllerProperties
    {
        public bool AllowLinkLighting { get; set; }
    }

    /// <summary>Appearance entries of the docking windows.</summary>
    public class DockingAppearances
    {
        public AppearanceObject ActiveTab { get; } = new AppearanceObject();
        public AppearanceObject PanelCaptionActive { get; } = new AppearanceObject();
        public AppearanceObject HidePanelButtonActive { get; } = new AppearanceObject();
    }

    /// <summary>Shared look settings for bars and dock panels (kept; plain WinForms draws no skins).</summary>
    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController() { }
        public BarAndDockingController(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public BarControllerProperties PropertiesBar { get; } = new BarControllerProperties();
        public DockingAppearances AppearancesDocking { get; } = new DockingAppearances();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class DefaultBarAndDockingController : Component
    {
        private static readonly BarAndDockingController shared = new BarAndDockingController();
        public DefaultBarAndDockingController(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }
        public BarAndDockingController Controller { get { return shared; } }
    }

    /// <summary>Owns bars and items; shows each docked bar as a ToolStrip in the matching BarDockControl of Form.</summary>
    public class BarManager : Component, ISupportInitialize, IBarItemOwner
    {
        private readonly Bars bars;
        private readonly BarItems items;
        private readonly BarDockControls dockControls = new BarDockControls();
        private readonly Dictionary<Bar, ToolStrip> strips = new Dictionary<Bar, ToolStrip>();
        private readonly List<BarItemViews> views = new List<BarItemViews>();
        private Control form;
        private int initCount;
        private bool built;

        public BarManager()
        {
            bars = new Bars(this);
            items = new BarItems(this);
        }

        public BarManager(System.ComponentModel.IContainer container) : this() { if (container != null) container.Add(this); }

        public event ItemClickEventHandler ItemClick;
        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) { var h = ItemClick; if (h != null) h(this, e); }

        public Bars Bars { get { return bars; } }
        public BarItems Items { get { return items; } }
        public BarDockControls DockControls { get { return dockControls; } }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        public BarAndDockingController Controller { get; set; }
        /// <summary>
        /// AllowCustomization, AllowQuickCustomization and ShowFullMenus are only stored in this
        /// stub and offer no customization, whereas DevExpress lets the user customize bars when
        /// customization is allowed.
        /// </summary>
        public bool AllowCustomization { get; set; }
        public bool AllowQuickCustomization { get; set; }
        public bool ShowFullMenus { get; set; }

        public Control Form
        {
            get { return form; }
            set { form = value; if (initCount == 0) Build(); }
        }

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) Build(); }

        internal void OnBarChanged(object sender, EventArgs e)
        {
            if (initCount == 0 && built) Build();
        }

        private BarDockControl FindDockControl(BarDockStyle style)
        {
            System.Windows.Forms.DockStyle want;
            switch (style)
            {
                case BarDockStyle.Bottom: want = System.Windows.Forms.DockStyle.Bottom; break;
                case BarDockStyle.Left: want = System.Windows.Forms.DockStyle.Left; break;
                case BarDockStyle.Right: want = System.Windows.Forms.DockStyle.Right; break;
                default: want = System.Windows.Forms.DockStyle.Top; break;
            }
            foreach (BarDockControl dc in dockControls) if (dc.Dock == want) return dc;
            return null;
        }

        private void Build()
        {
            if (form == null) return;
            built = true;
            foreach (var v in views) v.Detach();
            views.Clear();
            foreach (var pair in strips) { if (pair.Value.Parent != null) pair.Value.Parent.Controls.Remove(pair.Value); pair.Value.Dispose(); }
            strips.Clear();

            var ordered = new List<Bar>();
            foreach (Bar b in bars) ordered.Add(b);
            // Bars that share a DockRow still get one strip each, placed one after another on
            // their side in DockCol order; DevExpress puts such bars side by side in one row.
            ordered.Sort((a, b) => a.DockRow != b.DockRow ? a.DockRow.CompareTo(b.DockRow) : a.DockCol.CompareTo(b.DockCol));
            // Added last-to-first so that, with Dock=Top, row 0 ends up on top.
            for (int i = ordered.Count - 1; i >= 0; i--)
            {
                var bar = ordered[i];
                // Floating (None) and Standalone bars are not shown at all in this stub;
                // DevExpress shows a floating bar in its own window at FloatLocation.
                if (bar.DockStyle == BarDockStyle.None || bar.DockStyle == BarDockStyle.Standalone) continue;
                ToolStrip strip = bar == MainMenu ? new MenuStrip() : bar == StatusBar ? new StatusStrip() : new ToolStrip();
                strip.GripStyle = ToolStripGripStyle.Hidden;
                strip.Text = bar.Text;
                strip.Visible = bar.Visible;
                strip.ImageScalingSize = new Size(16, 16);
                var v = new BarItemViews(strip.Items, bar == MainMenu);
                v.Fill(bar.ItemLinks);
                views.Add(v);
                var host = FindDockControl(bar.DockStyle);
                switch (bar.DockStyle)
                {
                    case BarDockStyle.Bottom: strip.Dock = System.Windows.Forms.DockStyle.Bottom; break;
                    case BarDockStyle.Left: strip.Dock = System.Windows.Forms.DockStyle.Left; strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow; break;
                    case BarDockStyle.Right: strip.Dock = System.Windows.Forms.DockStyle.Right; strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow; break;
                    default: strip.Dock = System.Windows.Forms.DockStyle.Top; break;
                }
                // A tool bar wider than its side wraps onto more rows instead of an overflow menu (Mono opens that unpainted)
                if (!(strip is MenuStrip) && (strip.Dock == System.Windows.Forms.DockStyle.Top || strip.Dock == System.Windows.Forms.DockStyle.Bottom))
                {
                    // Top and bottom tool bars wrap here whatever OptionsBar.MultiLine says; in
                    // DevExpress a bar wraps only when MultiLine is set.
                    strip.LayoutStyle = ToolStripLayoutStyle.Flow;
                    if (host != null) strip.SizeChanged += (s, e) => host.FitToContent();
                }
                if (host != null) host.Controls.Add(strip);
                else form.Controls.Add(strip);
                strips[bar] = strip;
            }
            foreach (BarDockControl dc in dockControls) dc.FitToContent();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                foreach (var v in views) v.Detach();
                views.Clear();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>A menu of item links; the ribbon's application button opens it.</summary>
    public class PopupMenu : Component, ISupportInitialize
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        private ContextMenuStrip strip;
        private BarItemViews view;

        public PopupMenu(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }

        public event EventHandler CloseUp;

        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
        public Ribbon.RibbonControl Ribbon { get; set; }
        public string Name { get; set; }
        public bool ShowCaption { get; set; }
        public string MenuCaption { get; set; }

        /// <summary>Builds a ContextMenuStrip from the links (used by the ribbon's application button).</summary>
        internal ContextMenuStrip BuildStrip()
        {
            if (view != null) view.Detach();
            if (strip != null) strip.Dispose();
            strip = new ContextMenuStrip();
            if (ShowCaption && !string.IsNullOrEmpty(MenuCaption))
            {
                strip.Items.Add(new ToolStripLabel(MenuCaption) { Font = new Font(strip.Font, FontStyle.Bold) });
                strip.Items.Add(new ToolStripSeparator());
            }
            view = new BarItemViews(strip.Items, true);
            view.Fill(itemLinks);
            strip.Closed += delegate { var h = CloseUp; if (h != null) h(this, EventArgs.Empty); };
            return strip;
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (view != null) view.Detach();
                if (strip != null) strip.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>Turns item links into ToolStripItems and keeps them showing each item's Caption, Glyph, Visibility, Enabled and Down.</summary>
    internal sealed class BarItemViews
    {
        private readonly ToolStripItemCollection target;
        private readonly bool menuStyle;
        private readonly bool large;
        private readonly List<KeyValuePair<BarItem, EventHandler>> hooks = new List<KeyValuePair<BarItem, EventHandler>>();
        private readonly List<BarItemViews> children = new List<BarItemViews>();
        private readonly Dictionary<ToolStripDropDownItem, BarItemViews> subViews = new Dictionary<ToolStripDropDownItem, BarItemViews>();
        internal Func<BarItem, Image> ImageLookup;

        internal BarItemViews(ToolStripItemCollection target, bool menuStyle, bool large = false)
        {
            this.target = target;
            this.menuStyle = menuStyle;
            this.large = large;
        }

        internal void Fill(BarItemLinkCollection links) { Fill(links, -1); }

        /// <summary>Adds the links at position (or at the end when position is -1).</summary>
        internal int Fill(BarItemLinkCollection links, int position)
        {
            int pos = position;
            bool first = true;
            foreach (BarItemLink link in links)
            {
                if (link.BeginGroup && !first)
                {
                    var sep = new ToolStripSeparator();
                    if (pos < 0) target.Add(sep); else target.Insert(pos++, sep);
                }
                var ti = CreateItem(link);
                if (pos < 0) target.Add(ti); else target.Insert(pos++, ti);
                first = false;
            }
            return pos;
        }

        private ToolStripItem CreateItem(BarItemLink link)
        {
            var item = link.Item;
            ToolStripItem ti;
            var container = item as BarLinkContainerItem;
            if (container != null)
            {
                var dd = menuStyle ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                // Mono makes a drop-down's window at once, on the thread that makes it, and the pages are built on the
                // splash's worker thread, which never paints or moves that window: before it first opens, a drop-down
                // made there hands its items to a new one made on the window's thread.
                dd.DropDownOpening += delegate
                {
                    if (!dd.DropDown.InvokeRequired) return;
                    var items = new ToolStripItem[dd.DropDownItems.Count];
                    dd.DropDownItems.CopyTo(items, 0);
                    dd.DropDown = new ToolStripDropDownMenu();
                    dd.DropDownItems.AddRange(items);
                };
                ti = dd;
            }
            else if (item is BarStaticItem)
            {
                ti = new ToolStripLabel();
            }
            else if (menuStyle)
            {
                ti = new ToolStripMenuItem();
            }
            else
            {
                ti = new ToolStripButton();
            }
            if (large && !menuStyle)
            {
                ti.TextImageRelation = TextImageRelation.ImageAboveText;
                ti.ImageScaling = ToolStripItemImageScaling.None;
            }
            ti.Tag = item;
            if (!(container != null) && !(item is BarStaticItem))
                ti.Click += delegate { item.PerformClick(link); };
            EventHandler update = delegate { Update(ti, item, link); };
            item.Changed += update;
            hooks.Add(new KeyValuePair<BarItem, EventHandler>(item, update));
            Update(ti, item, link);
            return ti;
        }

        private static readonly Image BlankButtonImage = CreateBlankButtonImage();

        private static Image CreateBlankButtonImage()
        {
            var bitmap = new Bitmap(24, 24);
            using (var g = Graphics.FromImage(bitmap))
                g.DrawRectangle(SystemPens.ControlDark, 1, 1, 21, 21);
            return bitmap;
        }

        private void Update(ToolStripItem ti, BarItem item, BarItemLink link)
        {
            ti.Text = item.Caption ?? "";
            var image = large ? (item.LargeGlyph ?? item.Glyph) : (item.Glyph ?? item.LargeGlyph);
            if (image == null && ImageLookup != null) image = ImageLookup(item);
            ti.Image = image;
            ti.DisplayStyle = image != null && !string.IsNullOrEmpty(ti.Text) ? ToolStripItemDisplayStyle.ImageAndText
                : image != null ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
            // A button with neither caption nor image shows as an empty framed box, so it can still be seen and clicked.
            if (ti is ToolStripButton && string.IsNullOrEmpty(ti.Text) && image == null)
            {
                ti.Image = BlankButtonImage;
                ti.DisplayStyle = ToolStripItemDisplayStyle.Image;
            }
            ti.Enabled = item.Enabled;
            ti.Visible = item.IsShown && link.Visible;
            ti.ToolTipText = string.IsNullOrEmpty(item.Hint) ? item.Description : item.Hint;
            ti.Alignment = item.Alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            var container = item as BarLinkContainerItem;
            var dd = ti as ToolStripDropDownItem;
            if (container != null && dd != null)
            {
                // Rebuild the drop-down from the container's current links.
                BarItemViews old;
                if (subViews.TryGetValue(dd, out old)) { old.Detach(); children.Remove(old); }
                dd.DropDownItems.Clear();
                var sub = new BarItemViews(dd.DropDownItems, true) { ImageLookup = ImageLookup };
                sub.Fill(container.ItemLinks);
                children.Add(sub);
                subViews[dd] = sub;
            }
            var button = item as BarButtonItem;
            if (button != null)
            {
                var tb = ti as ToolStripButton;
                if (tb != null) tb.Checked = button.Down;
                var tm = ti as ToolStripMenuItem;
                if (tm != null) tm.Checked = button.Down;
            }
        }

        internal void Detach()
        {
            foreach (var h in hooks) h.Key.Changed -= h.Value;
            hooks.Clear();
            foreach (var c in children) c.Detach();
            children.Clear();
            subViews.Clear();
        }
    }
}
