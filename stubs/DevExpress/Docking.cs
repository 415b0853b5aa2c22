// Stand-in for DevExpress XtraBars.Docking: dock panels as plain WinForms panels (docked, auto-hidden behind a tab, or hidden), with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking
{
    public enum DockingStyle { Float, Top, Bottom, Left, Right, Fill }
    public enum DockVisibility { Visible, Hidden, AutoHide }

    public class DockPanelOptions
    {
        /// <summary>
        /// This stub reads only ShowCloseButton, to show or hide the caption's close button. The
        /// AllowDock and floating flags change nothing here, unlike DevExpress, where they limit
        /// where a panel may dock or float.
        /// </summary>
        public bool AllowDockFill { get; set; } = true;
        public bool AllowDockLeft { get; set; } = true;
        public bool AllowDockRight { get; set; } = true;
        public bool AllowDockTop { get; set; } = true;
        public bool AllowFloating { get; set; } = true;
        public bool FloatOnDblClick { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
    }

    /// <summary>The client area of a dock panel.</summary>
    public class ControlContainer : Panel
    {
        public ControlContainer() { Dock = System.Windows.Forms.DockStyle.Fill; }
    }

    /// <summary>
    /// A docked panel with a caption bar. Visibility: Visible docks it at its side; AutoHide collapses it to a tab in
    /// its AutoHideContainer (clicking the tab slides it open or closed); Hidden hides it.
    /// </summary>
    public class DockPanel : Panel
    {
        private readonly Panel captionBar = new Panel();
        private readonly System.Windows.Forms.Label captionLabel = new System.Windows.Forms.Label();
        private readonly Button pinButton = new Button();
        private readonly Button closeButton = new Button();
        private DockingStyle dock = DockingStyle.Left;
        private DockVisibility visibility = DockVisibility.Visible;
        private Size originalSize = new Size(200, 200);
        private bool expanded;

        public DockPanel()
        {
            captionBar.Dock = System.Windows.Forms.DockStyle.Top;
            captionBar.Height = 20;
            captionBar.BackColor = SystemColors.ActiveCaption;
            captionLabel.Dock = System.Windows.Forms.DockStyle.Fill;
            captionLabel.TextAlign = ContentAlignment.MiddleLeft;
            captionLabel.ForeColor = SystemColors.ActiveCaptionText;
            pinButton.Dock = System.Windows.Forms.DockStyle.Right;
            pinButton.Width = 22;
            pinButton.FlatStyle = FlatStyle.Flat;
            pinButton.FlatAppearance.BorderSize = 0;
            pinButton.TabStop = false;
            pinButton.Click += delegate { Visibility = visibility == DockVisibility.AutoHide ? DockVisibility.Visible : DockVisibility.AutoHide; };
            closeButton.Dock = System.Windows.Forms.DockStyle.Right;
            closeButton.Width = 22;
            closeButton.Text = "\u00d7";
            closeButton.FlatStyle = FlatStyle.Flat;
            closeButton.FlatAppearance.BorderSize = 0;
            closeButton.TabStop = false;
            closeButton.Click += delegate { Visibility = DockVisibility.Hidden; };
            captionBar.Controls.Add(captionLabel);
            captionBar.Controls.Add(pinButton);
            captionBar.Controls.Add(closeButton);
            Controls.Add(captionBar);
            Options = new DockPanelOptions();
            UpdateCaptionButtons();
            base.Dock = System.Windows.Forms.DockStyle.Left;
        }

        public event EventHandler VisibilityChanged;

        public DockPanelOptions Options { get; private set; }
        /// <summary>
        /// FloatSize, FloatVertical, ID, SavedDock and SavedIndex are only stored in this stub.
        /// DevExpress uses them for floating panels and for restoring saved layouts.
        /// </summary>
        public Size FloatSize { get; set; }
        public bool FloatVertical { get; set; }
        public Guid ID { get; set; }
        public DockingStyle SavedDock { get; set; }
        public int SavedIndex { get; set; }
        public Size OriginalSize { get { return originalSize; } set { originalSize = value; } }
        public string TabText { get; set; }

        /// <summary>The side the panel docks to.</summary>
        public new DockingStyle Dock
        {
            get { return dock; }
            set { dock = value; ApplyDock(); }
        }

        internal System.Windows.Forms.DockStyle WinFormsDock
        {
            get
            {
                switch (dock)
                {
                    case DockingStyle.Top: return System.Windows.Forms.DockStyle.Top;
                    case DockingStyle.Bottom: return System.Windows.Forms.DockStyle.Bottom;
                    case DockingStyle.Right: return System.Windows.Forms.DockStyle.Right;
                    case DockingStyle.Fill: return System.Windows.Forms.DockStyle.Fill;
                    // Float opens no floating window here: the panel just stops docking and stays
                    // in its parent. DevExpress shows a floating panel in a form of its own.
                    case DockingStyle.Float: return System.Windows.Forms.DockStyle.None;
                    default: return System.Windows.Forms.DockStyle.Left;
                }
            }
        }

        internal AutoHideContainer AutoHideHost { get { return Parent as AutoHideContainer; } }

        internal bool Expanded { get { return expanded; } }

        public DockVisibility Visibility
        {
            get { return visibility; }
            set
            {
                if (visibility == value) return;
                visibility = value;
                expanded = false;
                ApplyDock();
                UpdateCaptionButtons();
                var h = VisibilityChanged;
                if (h != null) h(this, EventArgs.Empty);
            }
        }

        /// <summary>Collapses an auto-hidden panel at once.</summary>
        public void HideImmediately()
        {
            expanded = false;
            ApplyDock();
        }

        internal void ToggleSliding()
        {
            expanded = !expanded;
            ApplyDock();
        }

        internal void ApplyDock()
        {
            var host = AutoHideHost;
            if (host != null)
            {
                host.Layout2();
                return;
            }
            base.Dock = WinFormsDock;
            base.Visible = visibility != DockVisibility.Hidden;
            if (visibility == DockVisibility.AutoHide && !expanded)
            {
                // Not in an AutoHideContainer: keep only the caption bar showing.
                if (dock == DockingStyle.Left || dock == DockingStyle.Right) Width = captionBar.Height + 4;
                else Height = captionBar.Height;
            }
            else if (expanded || visibility == DockVisibility.Visible)
            {
                if (dock == DockingStyle.Left || dock == DockingStyle.Right) { if (Width < 40) Width = originalSize.Width; }
                else if (Height < 40) Height = originalSize.Height;
            }
        }

        internal void SetBaseVisible(bool visible) { base.Visible = visible; }
        internal void SetBaseDock(System.Windows.Forms.DockStyle style) { base.Dock = style; }

        private void UpdateCaptionButtons()
        {
            pinButton.Text = visibility == DockVisibility.AutoHide ? "\u25b3" : "\u25bd";
            closeButton.Visible = Options == null || Options.ShowCloseButton;
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            captionLabel.Text = Text;
            var host = AutoHideHost;
            if (host != null) host.UpdateTabs();
        }

        protected override void OnForeColorChanged(EventArgs e) { base.OnForeColorChanged(e); }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != captionBar)
            {
                // Keep the caption bar docked above the client area.
                e.Control.BringToFront();
                closeButton.Visible = Options == null || Options.ShowCloseButton;
            }
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (visibility == DockVisibility.Visible || expanded)
            {
                if ((dock == DockingStyle.Left || dock == DockingStyle.Right) && Width >= 40) originalSize.Width = Width;
                if ((dock == DockingStyle.Top || dock == DockingStyle.Bottom) && Height >= 40) originalSize.Height = Height;
            }
        }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            ApplyDock();
        }
    }

    /// <summary>
    /// The strip along a form side that holds auto-hidden panels: one tab per panel; a tab click opens or closes the panel above the strip.
    /// </summary>
    public class AutoHideContainer : Panel
    {
        private const int StripHeight = 23;
        private readonly FlowLayoutPanel tabs = new FlowLayoutPanel();
        private readonly List<DockPanel> panels = new List<DockPanel>();

        public AutoHideContainer()
        {
            tabs.Dock = System.Windows.Forms.DockStyle.Bottom;
            tabs.Height = StripHeight;
            tabs.WrapContents = false;
            tabs.Margin = Padding.Empty;
            tabs.Padding = Padding.Empty;
            Controls.Add(tabs);
            Height = StripHeight;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            var p = e.Control as DockPanel;
            if (p == null) return;
            panels.Add(p);
            p.VisibleChanged += delegate { };
            UpdateTabs();
            Layout2();
        }

        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            var p = e.Control as DockPanel;
            if (p == null) return;
            panels.Remove(p);
            UpdateTabs();
            Layout2();
        }

        protected override void OnDockChanged(EventArgs e)
        {
            base.OnDockChanged(e);
            tabs.Dock = Dock == System.Windows.Forms.DockStyle.Top ? System.Windows.Forms.DockStyle.Top : System.Windows.Forms.DockStyle.Bottom;
        }

        internal void UpdateTabs()
        {
            foreach (Control c in tabs.Controls) c.Dispose();
            tabs.Controls.Clear();
            foreach (var p in panels)
            {
                var panel = p;
                var tab = new Button
                {
                    Text = string.IsNullOrEmpty(p.TabText) ? p.Text : p.TabText,
                    AutoSize = true,
                    Height = StripHeight - 2,
                    Margin = new Padding(2, 0, 0, 0),
                    FlatStyle = FlatStyle.Flat,
                    TabStop = false,
                    Visible = p.Visibility == DockVisibility.AutoHide,
                };
                tab.Click += delegate { panel.ToggleSliding(); };
                tabs.Controls.Add(tab);
            }
        }

        /// <summary>Sizes the container: the tab strip alone, or the strip plus the open panel; Visible panels take their own place.</summary>
        internal void Layout2()
        {
            // The container grows by the tallest OriginalSize height among its open or Visible
            // panels, which pushes the form's other content aside, whereas DevExpress slides an
            // auto-hidden panel over the content. Example: one auto-hidden panel that is open,
            // with an OriginalSize height of 200, gives Height 23 + 200 = 223; when it is closed
            // the Height is 23.
            int extra = 0;
            bool anyTab = false;
            foreach (var p in panels)
            {
                if (p.Visibility == DockVisibility.AutoHide)
                {
                    anyTab = true;
                    bool open = p.Expanded;
                    p.SetBaseDock(System.Windows.Forms.DockStyle.Fill);
                    p.SetBaseVisible(open);
                    if (open) extra = Math.Max(extra, p.OriginalSize.Height);
                }
                else if (p.Visibility == DockVisibility.Visible)
                {
                    p.SetBaseDock(System.Windows.Forms.DockStyle.Fill);
                    p.SetBaseVisible(true);
                    extra = Math.Max(extra, p.OriginalSize.Height);
                }
                else p.SetBaseVisible(false);
            }
            UpdateTabs();
            tabs.Visible = anyTab;
            Height = (anyTab ? StripHeight : 0) + extra;
            Visible = anyTab || extra > 0;
        }
    }

    public class AutoHideContainerCollection : CollectionBase
    {
        public void AddRange(AutoHideContainer[] cs) { foreach (var c in cs) List.Add(c); }
    }

    /// <summary>Keeps the form's auto-hide containers and the names of the controls kept on top.</summary>
    public class DockManager : Component, ISupportInitialize
    {
        private readonly AutoHideContainerCollection autoHideContainers = new AutoHideContainerCollection();
        private readonly StringCollection topZIndexControls = new StringCollection();

        public DockManager(System.ComponentModel.IContainer container) { if (container != null) container.Add(this); }

        public AutoHideContainerCollection AutoHideContainers { get { return autoHideContainers; } }
        public StringCollection TopZIndexControls { get { return topZIndexControls; } }
        /// <summary>
        /// Controller and Form are only stored, and BeginInit and EndInit do nothing. In DevExpress
        /// the manager binds to its form and holds back docking layout until EndInit.
        /// </summary>
        public BarAndDockingController Controller { get; set; }
        public ContainerControl Form { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
