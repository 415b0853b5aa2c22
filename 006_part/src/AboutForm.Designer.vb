Partial Class AboutForm
    Inherits DialogBase

    ''' Требуется переменная конструктора.
    Private components As System.ComponentModel.IContainer = Nothing

    ''' Освободить все используемые ресурсы.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.titleLabel = New System.Windows.Forms.Label
        Me.closeButton = New DevExpress.XtraEditors.SimpleButton
        Me.infoGrid = New DevExpress.XtraGrid.GridControl
        Me.infoGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.nameColumn = New DevExpress.XtraGrid.Columns.GridColumn
        Me.valueColumn = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.infoGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        MyBase.ContentPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        MyBase.ContentPanel.Dock = System.Windows.Forms.DockStyle.None
        MyBase.ContentPanel.Location = New System.Drawing.Point(12, 327)
        MyBase.ContentPanel.Size = New System.Drawing.Size(30, 30)
        '
        'titleLabel
        '
        Me.titleLabel.Font = New System.Drawing.Font(StringTable.a("ؖپؚٚؔ", 5), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.titleLabel.Location = New System.Drawing.Point(56, 12)
        Me.titleLabel.Name = StringTable.a("صؙپ", 2)
        Me.titleLabel.Size = New System.Drawing.Size(247, 28)
        Me.titleLabel.TabIndex = 0
        '
        'closeButton
        '
        Me.closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closeButton.Location = New System.Drawing.Point(416, 327)
        Me.closeButton.Name = StringTable.a("ؙپ", 0)
        Me.closeButton.Size = New System.Drawing.Size(138, 30)
        Me.closeButton.TabIndex = 3
        Me.closeButton.Text = StringTable.a("ܴؖؖ", 5)
        '
        'infoGrid
        '
        Me.infoGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.infoGrid.Location = New System.Drawing.Point(0, 56)
        Me.infoGrid.MainView = Me.infoGridView
        Me.infoGrid.Name = StringTable.a("ػڑؘ", 3)
        Me.infoGrid.Size = New System.Drawing.Size(565, 265)
        Me.infoGrid.TabIndex = 4
        Me.infoGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.infoGridView})
        '
        'infoGridView
        '
        Me.infoGridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.infoGridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.infoGridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.infoGridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.infoGridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.infoGridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(247, 251, 255)
        Me.infoGridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(154, 190, 243)
        Me.infoGridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(247, 251, 255)
        Me.infoGridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.infoGridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.infoGridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.infoGridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.infoGridView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.Empty.Options.UseBackColor = True
        Me.infoGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(231, 242, 254)
        Me.infoGridView.Appearance.EvenRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.infoGridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.infoGridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.infoGridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.infoGridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.infoGridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(62, 109, 185)
        Me.infoGridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.infoGridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.infoGridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(59, 97, 156)
        Me.infoGridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.infoGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.FocusedCell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.infoGridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.infoGridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(49, 106, 197)
        Me.infoGridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.infoGridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.FooterPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.infoGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.infoGridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.infoGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.infoGridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.infoGridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.infoGridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.infoGridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupFooter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.infoGridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.infoGridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.infoGridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(62, 109, 185)
        Me.infoGridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.infoGridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.infoGridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.infoGridView.Appearance.GroupRow.Font = New System.Drawing.Font(StringTable.a("ؖپؚٚؔ", 5), 8.0!)
        Me.infoGridView.Appearance.GroupRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.infoGridView.Appearance.GroupRow.Options.UseFont = True
        Me.infoGridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.infoGridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.infoGridView.Appearance.HeaderPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.infoGridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.infoGridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.infoGridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.infoGridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(106, 153, 228)
        Me.infoGridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(208, 224, 251)
        Me.infoGridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.infoGridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.infoGridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.OddRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.OddRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(249, 252, 255)
        Me.infoGridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(88, 129, 185)
        Me.infoGridView.Appearance.Preview.Options.UseBackColor = True
        Me.infoGridView.Appearance.Preview.Options.UseForeColor = True
        Me.infoGridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.Row.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infoGridView.Appearance.Row.Options.UseBackColor = True
        Me.infoGridView.Appearance.Row.Options.UseForeColor = True
        Me.infoGridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.infoGridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(69, 126, 217)
        Me.infoGridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.infoGridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.infoGridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.infoGridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.infoGridView.Appearance.VertLine.Options.UseBackColor = True
        Me.infoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.nameColumn, Me.valueColumn})
        Me.infoGridView.GridControl = Me.infoGrid
        Me.infoGridView.Name = StringTable.a("ڑؘؐؖ", 4)
        Me.infoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.infoGridView.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.infoGridView.OptionsSelection.EnableAppearanceHideSelection = False
        Me.infoGridView.OptionsSelection.UseIndicatorForSelection = False
        Me.infoGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.infoGridView.OptionsView.EnableAppearanceOddRow = True
        Me.infoGridView.OptionsView.ShowColumnHeaders = False
        Me.infoGridView.OptionsView.ShowDetailButtons = False
        Me.infoGridView.OptionsView.ShowGroupPanel = False
        Me.infoGridView.PaintStyleName = StringTable.a("ؐ۴پ", 8)
        '
        'nameColumn
        '
        Me.nameColumn.AppearanceCell.Font = New System.Drawing.Font(StringTable.a("ؘپؚٚؔ", 0), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.nameColumn.AppearanceCell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nameColumn.AppearanceCell.Options.UseFont = True
        Me.nameColumn.AppearanceCell.Options.UseForeColor = True
        Me.nameColumn.Caption = StringTable.a("صؙپ", 2)
        Me.nameColumn.FieldName = StringTable.a("ًΨؘ", 5)
        Me.nameColumn.Name = StringTable.a("ؘؙؖ", 3)
        Me.nameColumn.OptionsColumn.AllowEdit = False
        Me.nameColumn.OptionsColumn.ReadOnly = True
        Me.nameColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.nameColumn.Visible = True
        Me.nameColumn.VisibleIndex = 0
        Me.nameColumn.Width = 121
        '
        'valueColumn
        '
        Me.valueColumn.AppearanceCell.Font = New System.Drawing.Font(StringTable.a("ؘؙؖ", 7), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.valueColumn.AppearanceCell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.valueColumn.AppearanceCell.Options.UseFont = True
        Me.valueColumn.AppearanceCell.Options.UseForeColor = True
        Me.valueColumn.Caption = StringTable.a("ؘؙؖ", 7)
        Me.valueColumn.FieldName = StringTable.a("ًΨؘ", 5)
        Me.valueColumn.Name = StringTable.a("͵ΰشѿ", 8)
        Me.valueColumn.OptionsColumn.AllowEdit = False
        Me.valueColumn.OptionsColumn.ReadOnly = True
        Me.valueColumn.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.valueColumn.Visible = True
        Me.valueColumn.VisibleIndex = 1
        Me.valueColumn.Width = 384
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(566, 369)
        Me.Controls.Add(Me.infoGrid)
        Me.Controls.Add(Me.titleLabel)
        Me.Controls.Add(Me.closeButton)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = StringTable.a("؈چ؈ݶ", 1)
        Me.Text = StringTable.a("اؘؙ", 8)
        Me.Controls.SetChildIndex(Me.closeButton, 0)
        Me.Controls.SetChildIndex(Me.titleLabel, 0)
        Me.Controls.SetChildIndex(Me.infoGrid, 0)
        Me.Controls.SetChildIndex(MyBase.ContentPanel, 0)
        CType(Me.infoGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private titleLabel As System.Windows.Forms.Label
    Private WithEvents closeButton As DevExpress.XtraEditors.SimpleButton
    Private infoGrid As DevExpress.XtraGrid.GridControl
    Private infoGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private nameColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private valueColumn As DevExpress.XtraGrid.Columns.GridColumn
End Class
