// Stand-in for DevExpress XtraBars.Ribbon: the ribbon as plain WinForms ToolStrips (page tabs, item buttons by group), with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Ribbon
{
    public enum RibbonControlColorScheme { Default, Blue, Yellow, Green, Orange, Purple, Red, DarkBlue, Teal }
    public enum RibbonControlStyle { Default, Office2007, Office2010, Office2013, MacOffice, TabletOffice }
    public enum ShowPageHeadersMode { Default, Show, Hide }

    [Flags]
    public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4, All = 7 }

    /// <summary>A Form that holds a ribbon at its top and a status bar at its bottom.</summary>
    public class RibbonForm : XtraForm
    {
        /// <summary>
        /// Ribbon and StatusBar are only stored on the form. A DevExpress RibbonForm draws its
        /// ribbon into the title bar.
        /// </summary>
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
    }

    /// <summary>The application-button menu.</summary>
    public class ApplicationMenu : PopupMenu
    {
        public ApplicationMenu(System.ComponentModel.IContainer container) : base(container) { }
        /// <summary>
        /// Only stored; nothing in this file reads it, unlike DevExpress, where it shows the menu's
        /// right pane.
        /// </summary>
        public bool ShowRightPane { get; set; }
    }

    /// <summary>A group of item links inside a page.</summary>
    public class RibbonPageGroup : Component
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        private string text;
        private bool visible = true;
        internal event EventHandler Changed;

        public RibbonPageGroup() { itemLinks.Changed += delegate { OnChanged(); }; }
        public RibbonPageGroup(string text) : this() { this.text = text; }

        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
        public string Text { get { return text; } set { text = value; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
        public string Name { get; set; }
        public bool ShowCaptionButton { get; set; }
    }

    public class RibbonPageGroupCollection : CollectionBase
    {
        private readonly RibbonPage page;
        internal RibbonPageGroupCollection(RibbonPage page) { this.page = page; }
        public RibbonPageGroup this[int index] { get { return (RibbonPageGroup)List[index]; } }
        public int Add(RibbonPageGroup group) { return List.Add(group); }
        protected override void OnInsertComplete(int index, object value) { ((RibbonPageGroup)value).Changed += page.OnContentChanged; page.OnContentChanged(this, EventArgs.Empty); }
        protected override void OnRemoveComplete(int index, object value) { ((RibbonPageGroup)value).Changed -= page.OnContentChanged; page.OnContentChanged(this, EventArgs.Empty); }
        protected override void OnClearComplete() { page.OnContentChanged(this, EventArgs.Empty); }
    }

    /// <summary>One tab of the ribbon; shows its groups' item links.</summary>
    public class RibbonPage : Component
    {
        private string text;
        private bool visible = true;
        private readonly RibbonPageGroupCollection groups;
        internal event EventHandler Changed;

        public RibbonPage() { groups = new RibbonPageGroupCollection(this); }
        public RibbonPage(string text) : this() { this.text = text; }

        internal void OnContentChanged(object sender, EventArgs e) { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public RibbonPageGroupCollection Groups { get { return groups; } }
        public string Text { get { return text; } set { text = value; OnContentChanged(this, EventArgs.Empty); } }
        public bool Visible { get { return visible; } set { visible = value; OnContentChanged(this, EventArgs.Empty); } }
        public string Name { get; set; }
        public RibbonControl Ribbon { get; internal set; }
    }

    public class RibbonPageCollection : CollectionBase
    {
        private readonly RibbonControl ribbon;
        internal RibbonPageCollection(RibbonControl ribbon) { this.ribbon = ribbon; }
        public RibbonPage this[int index] { get { return (RibbonPage)List[index]; } }
        public int Add(RibbonPage page) { return List.Add(page); }
        public bool Contains(RibbonPage page) { return List.Contains(page); }
        protected override void OnInsertComplete(int index, object value)
        {
            var p = (RibbonPage)value;
            p.Ribbon = ribbon;
            p.Changed += ribbon.OnPageChanged;
            ribbon.OnPagesChanged();
        }
        protected override void OnRemoveComplete(int index, object value)
        {
            var p = (RibbonPage)value;
            p.Changed -= ribbon.OnPageChanged;
            p.Ribbon = null;
            ribbon.OnPagesChanged();
        }
        protected override void OnClear()
        {
            foreach (RibbonPage p in List) { p.Changed -= ribbon.OnPageChanged; p.Ribbon = null; }
        }
        protected override void OnClearComplete() { ribbon.OnPagesChanged(); }
    }

    /// <summary>The quick access toolbar.</summary>
    public class RibbonQuickAccessToolbar
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
    }

    /// <summary>
    /// The ribbon: a top strip (application menu button and quick access items), a strip of page tabs, and the
    /// selected page's item buttons, grouped by RibbonPageGroup. Clicking a button raises the item's ItemClick and then the ribbon's.
    /// </summary>
    public class RibbonControl : Control, ISupportInitialize, IBarItemOwner
    {
        private readonly RibbonPageCollection pages;
        private readonly BarItems items;
        private readonly RibbonQuickAccessToolbar toolbar = new RibbonQuickAccessToolbar();
        private readonly BarManagerCategoryCollection categories = new BarManagerCategoryCollection();
        private readonly RepositoryItemCollection repositoryItems = new RepositoryItemCollection();
        private readonly BarButtonItem expandCollapseItem = new BarButtonItem();
        private readonly ToolStrip topStrip = new ToolStrip();
        private readonly ToolStrip tabStrip = new ToolStrip();
        private readonly ToolStrip pageStrip = new ToolStrip();
        private readonly List<BarItemViews> pageViews = new List<BarItemViews>();
        private BarItemViews toolbarView;
        private RibbonPage selectedPage;
        private int initCount;
        private bool layoutPending;
        private ShowPageHeadersMode showPageHeadersMode;
        private bool topShown, tabsShown, pageShown;

        public RibbonControl()
        {
            pages = new RibbonPageCollection(this);
            items = new BarItems(this);
            Dock = DockStyle.Top;
            topStrip.GripStyle = ToolStripGripStyle.Hidden;
            topStrip.Dock = DockStyle.Top;
            tabStrip.GripStyle = ToolStripGripStyle.Hidden;
            tabStrip.Dock = DockStyle.Top;
            pageStrip.GripStyle = ToolStripGripStyle.Hidden;
            pageStrip.Dock = DockStyle.Top;
            pageStrip.ImageScalingSize = new Size(32, 32);
            pageStrip.AutoSize = true;
            // Docked Top controls stack in reverse order of adding.
            Controls.Add(pageStrip);
            Controls.Add(tabStrip);
            Controls.Add(topStrip);
            toolbar.ItemLinks.Changed += delegate { RequestRebuild(); };
            pageStrip.SizeChanged += delegate { FitHeight(); };
            tabStrip.VisibleChanged += delegate { FitHeight(); };
            RebuildAll();
        }

        public event ItemClickEventHandler ItemClick;
        public event EventHandler SelectedPageChanged;

        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) { var h = ItemClick; if (h != null) h(this, e); }

        public RibbonPageCollection Pages { get { return pages; } }
        public BarItems Items { get { return items; } }
        public RibbonQuickAccessToolbar Toolbar { get { return toolbar; } }
        public BarManagerCategoryCollection Categories { get { return categories; } }
        public RepositoryItemCollection RepositoryItems { get { return repositoryItems; } }
        /// <summary>
        /// This item is never put into any strip here, so it has no effect. In DevExpress it is the
        /// button that minimizes the ribbon.
        /// </summary>
        public BarButtonItem ExpandCollapseItem { get { return expandCollapseItem; } }
        public BarAndDockingController Controller { get; set; }
        /// <summary>
        /// Images and LargeImages give pictures only when they are an ImageList or an
        /// ImageCollection (see LookupImage). Any other object gives no image, and an ImageList
        /// index at or past its count gives null.
        /// </summary>
        public object Images { get; set; }
        public object LargeImages { get; set; }
        /// <summary>
        /// Only stored; no item ids are assigned from it here.
        /// </summary>
        public int MaxItemId { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
        /// <summary>
        /// ColorScheme and RibbonStyle are only stored, and the ribbon is always drawn as plain
        /// ToolStrips. In DevExpress they set its colors and its layout style.
        /// </summary>
        public RibbonControlColorScheme ColorScheme { get; set; }
        public RibbonControlStyle RibbonStyle { get; set; }
        /// <summary>
        /// Both properties are only stored and no layout is saved. DevExpress writes the ribbon
        /// layout to that XML path when the form closes.
        /// </summary>
        public bool AutoSaveLayoutToXml { get; set; }
        public string AutoSaveLayoutToXmlPath { get; set; }

        private Control applicationButtonDropDownControl;
        private PopupMenu applicationMenu;

        /// <summary>The menu opened by the application button (a PopupMenu/ApplicationMenu).</summary>
        public object ApplicationButtonDropDownControl
        {
            get { return (object)applicationMenu ?? applicationButtonDropDownControl; }
            set { applicationMenu = value as PopupMenu; applicationButtonDropDownControl = value as Control; RequestRebuild(); }
        }

        /// <summary>Page tabs are shown unless Hide is set and there is at most one page to choose from.</summary>
        public ShowPageHeadersMode ShowPageHeadersMode
        {
            get { return showPageHeadersMode; }
            set { showPageHeadersMode = value; RequestRebuild(); }
        }

        public RibbonPage SelectedPage
        {
            get { return selectedPage; }
            set
            {
                if (value != null && !pages.Contains(value)) return;
                if (selectedPage == value) return;
                selectedPage = value;
                RebuildTabs();
                RebuildPage();
                var h = SelectedPageChanged;
                if (h != null) h(this, EventArgs.Empty);
            }
        }

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) RebuildAll(); }

        internal void OnPagesChanged()
        {
            if (selectedPage != null && !pages.Contains(selectedPage)) selectedPage = null;
            if (selectedPage == null) selectedPage = FirstVisiblePage();
            RequestRebuild();
        }

        internal void OnPageChanged(object sender, EventArgs e) { RequestRebuild(); }

        private RibbonPage FirstVisiblePage()
        {
            foreach (RibbonPage p in pages) if (p.Visible) return p;
            return null;
        }

        private void RequestRebuild()
        {
            if (initCount > 0) return;
            if (IsHandleCreated && !IsDisposed)
            {
                if (layoutPending) return;
                layoutPending = true;
                BeginInvoke((MethodInvoker)delegate { layoutPending = false; RebuildAll(); });
            }
            else RebuildAll();
        }

        private void RebuildAll()
        {
            RebuildTop();
            RebuildTabs();
            RebuildPage();
        }

        private Image LookupImage(BarItem item, bool large)
        {
            var list = large ? LargeImages : Images;
            int index = large ? item.LargeImageIndex : item.ImageIndex;
            if (index < 0) return null;
            var il = list as ImageList;
            if (il != null) return index < il.Images.Count ? il.Images[index] : null;
            var ic = list as ImageCollection;
            if (ic != null) return ic.GetImage(index);
            return null;
        }

        private void RebuildTop()
        {
            if (toolbarView != null) toolbarView.Detach();
            topStrip.Items.Clear();
            if (applicationMenu != null)
            {
                var appButton = new ToolStripDropDownButton(string.IsNullOrEmpty(FindFormText()) ? "\u2630" : "\u2630");
                appButton.ShowDropDownArrow = false;
                var menu = applicationMenu;
                appButton.Click += delegate
                {
                    var strip = menu.BuildStrip();
                    strip.Show(topStrip, new Point(appButton.Bounds.Left, appButton.Bounds.Bottom));
                };
                topStrip.Items.Add(appButton);
            }
            toolbarView = new BarItemViews(topStrip.Items, false) { ImageLookup = i => LookupImage(i, false) };
            toolbarView.Fill(toolbar.ItemLinks);
            topShown = topStrip.Items.Count > 0;
            topStrip.Visible = topShown;
            FitHeight();
        }

        private string FindFormText() { var f = FindForm(); return f != null ? f.Text : null; }

        private void RebuildTabs()
        {
            tabStrip.Items.Clear();
            int visiblePages = 0;
            foreach (RibbonPage page in pages)
            {
                if (!page.Visible) continue;
                visiblePages++;
                var p = page;
                var tab = new ToolStripButton(page.Text ?? "") { Checked = page == selectedPage, Tag = page };
                if (page == selectedPage) tab.Font = new Font(tabStrip.Font, FontStyle.Bold);
                tab.Click += delegate { SelectedPage = p; };
                tabStrip.Items.Add(tab);
            }
            // With Hide, tabs still show when two or more pages are visible, unlike DevExpress,
            // where Hide removes the page headers. For example, Hide with 2 visible pages gives
            // tabsShown true, Hide with 1 gives false, and 0 visible pages gives false in any
            // mode.
            tabsShown = visiblePages > 1 || (visiblePages == 1 && showPageHeadersMode != ShowPageHeadersMode.Hide);
            tabStrip.Visible = tabsShown;
            FitHeight();
        }

        private void RebuildPage()
        {
            foreach (var v in pageViews) v.Detach();
            pageViews.Clear();
            pageStrip.SuspendLayout();
            pageStrip.Items.Clear();
            var page = selectedPage;
            if (page != null)
            {
                bool first = true;
                foreach (RibbonPageGroup group in page.Groups)
                {
                    if (!group.Visible) continue;
                    if (!first) pageStrip.Items.Add(new ToolStripSeparator());
                    first = false;
                    var view = new BarItemViews(pageStrip.Items, false, true) { ImageLookup = i => LookupImage(i, true) ?? LookupImage(i, false) };
                    view.Fill(group.ItemLinks);
                    pageViews.Add(view);
                    if (!string.IsNullOrEmpty(group.Text))
                        pageStrip.Items.Add(new ToolStripLabel(group.Text) { ForeColor = SystemColors.GrayText, Enabled = false });
                }
            }
            pageStrip.ResumeLayout();
            pageShown = pageStrip.Items.Count > 0;
            pageStrip.Visible = pageShown;
            FitHeight();
        }

        private void FitHeight()
        {
            int h = 0;
            if (topShown) h += topStrip.Height;
            if (tabsShown) h += tabStrip.Height;
            if (pageShown) h += pageStrip.Height;
            if (h < 24) h = 24;
            if (Height != h) Height = h;
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            FitHeight();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                foreach (var v in pageViews) v.Detach();
                pageViews.Clear();
                if (toolbarView != null) toolbarView.Detach();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>The status bar under a ribbon form: a StatusStrip showing its item links.</summary>
    public class RibbonStatusBar : Control
    {
        private readonly BarItemLinkCollection itemLinks = new BarItemLinkCollection();
        private readonly StatusStrip strip = new StatusStrip();
        private BarItemViews view;
        private bool pending;

        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom;
            strip.Dock = DockStyle.Fill;
            strip.SizingGrip = false;
            strip.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow;
            Controls.Add(strip);
            Height = 24;
            itemLinks.Changed += delegate { Rebuild(); };
        }

        public BarItemLinkCollection ItemLinks { get { return itemLinks; } }
        public RibbonControl Ribbon { get; set; }

        private void Rebuild()
        {
            if (IsHandleCreated && !IsDisposed)
            {
                if (pending) return;
                pending = true;
                BeginInvoke((MethodInvoker)delegate { pending = false; RebuildNow(); });
            }
            else RebuildNow();
        }

        private void RebuildNow()
        {
            if (view != null) view.Detach();
            strip.Items.Clear();
            view = new BarItemViews(strip.Items, false);
            view.Fill(itemLinks);
        }

        protected override void OnForeColorChanged(EventArgs e) { base.OnForeColorChanged(e); strip.ForeColor = ForeColor; }

        protected override void Dispose(bool disposing)
        {
            if (disposing && view != null) view.Detach();
            base.Dispose(disposing);
        }
    }
}
