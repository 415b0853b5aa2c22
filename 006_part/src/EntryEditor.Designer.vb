Partial Class EntryEditor
    Inherits BaseUserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.nameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.nameLabel = New DevExpress.XtraEditors.LabelControl()
        Me.descriptionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.descriptionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.selectedItemTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.selectedItemLabel = New DevExpress.XtraEditors.LabelControl()
        Me.versionTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.versionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.itemsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.kindTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.kindLabel = New DevExpress.XtraEditors.LabelControl()
        Me.sizeTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.sizeLabel = New DevExpress.XtraEditors.LabelControl()
        Me.temperatureTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.minTemperatureTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.maxTemperatureTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.temperatureLabel = New DevExpress.XtraEditors.LabelControl()
        Me.minTemperatureLabel = New DevExpress.XtraEditors.LabelControl()
        Me.maxTemperatureLabel = New DevExpress.XtraEditors.LabelControl()
        Me.temperatureGroup = New DevExpress.XtraEditors.GroupControl()
        Me.countGroup = New DevExpress.XtraEditors.GroupControl()
        Me.countTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.totalLabel = New DevExpress.XtraEditors.LabelControl()
        Me.peakTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.peakLabel = New DevExpress.XtraEditors.LabelControl()
        Me.totalTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.countLabel = New DevExpress.XtraEditors.LabelControl()
        Me.usageGroup = New DevExpress.XtraEditors.GroupControl()
        Me.usageTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.usageDetailLabel = New DevExpress.XtraEditors.LabelControl()
        Me.usageDetailTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.usageLabel = New DevExpress.XtraEditors.LabelControl()
        CType(Me.nameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.descriptionTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selectedItemTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.versionTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kindTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sizeTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.temperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minTemperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxTemperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.temperatureGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.temperatureGroup.SuspendLayout()
        CType(Me.countGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.countGroup.SuspendLayout()
        CType(Me.countTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.peakTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.totalTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.usageGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.usageGroup.SuspendLayout()
        CType(Me.usageTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.usageDetailTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(891, 18)
        Me.HeaderLabel.Text = StringTable.GetString("", 8)
        '
        'nameTextEdit
        '
        Me.nameTextEdit.Location = New System.Drawing.Point(98, 30)
        Me.nameTextEdit.Name = StringTable.GetString("", 7)
        Me.nameTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nameTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.nameTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.nameTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nameTextEdit.Properties.ReadOnly = True
        Me.nameTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.nameTextEdit.TabIndex = 10
        '
        'nameLabel
        '
        Me.nameLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.nameLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.nameLabel.Location = New System.Drawing.Point(3, 33)
        Me.nameLabel.Name = StringTable.GetString("", 2)
        Me.nameLabel.Size = New System.Drawing.Size(89, 13)
        Me.nameLabel.TabIndex = 11
        Me.nameLabel.Text = StringTable.GetString("", 7)
        '
        'descriptionTextEdit
        '
        Me.descriptionTextEdit.Location = New System.Drawing.Point(98, 56)
        Me.descriptionTextEdit.Name = StringTable.GetString("", 2)
        Me.descriptionTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.descriptionTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.descriptionTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.descriptionTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.descriptionTextEdit.Properties.ReadOnly = True
        Me.descriptionTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.descriptionTextEdit.TabIndex = 12
        '
        'descriptionLabel
        '
        Me.descriptionLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.descriptionLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.descriptionLabel.Location = New System.Drawing.Point(3, 59)
        Me.descriptionLabel.Name = StringTable.GetString("", 0)
        Me.descriptionLabel.Size = New System.Drawing.Size(89, 13)
        Me.descriptionLabel.TabIndex = 13
        Me.descriptionLabel.Text = StringTable.GetString("", 8)
        '
        'selectedItemTextEdit
        '
        Me.selectedItemTextEdit.Location = New System.Drawing.Point(98, 82)
        Me.selectedItemTextEdit.Name = StringTable.GetString("", 6)
        Me.selectedItemTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.selectedItemTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.selectedItemTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.selectedItemTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.selectedItemTextEdit.Properties.ReadOnly = True
        Me.selectedItemTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.selectedItemTextEdit.TabIndex = 14
        '
        'selectedItemLabel
        '
        Me.selectedItemLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.selectedItemLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.selectedItemLabel.Location = New System.Drawing.Point(3, 85)
        Me.selectedItemLabel.Name = StringTable.GetString("", 5)
        Me.selectedItemLabel.Size = New System.Drawing.Size(89, 13)
        Me.selectedItemLabel.TabIndex = 15
        Me.selectedItemLabel.Text = StringTable.GetString("", 3)
        '
        'versionTextEdit
        '
        Me.versionTextEdit.Location = New System.Drawing.Point(98, 108)
        Me.versionTextEdit.Name = StringTable.GetString("", 7)
        Me.versionTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.versionTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.versionTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.versionTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.versionTextEdit.Properties.ReadOnly = True
        Me.versionTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.versionTextEdit.TabIndex = 16
        '
        'versionLabel
        '
        Me.versionLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.versionLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.versionLabel.Location = New System.Drawing.Point(3, 111)
        Me.versionLabel.Name = StringTable.GetString("", 0)
        Me.versionLabel.Size = New System.Drawing.Size(89, 13)
        Me.versionLabel.TabIndex = 17
        Me.versionLabel.Text = StringTable.GetString("", 2)
        '
        'itemsPanel
        '
        Me.itemsPanel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.itemsPanel.BackColor = System.Drawing.Color.Transparent
        Me.itemsPanel.Location = New System.Drawing.Point(8, 203)
        Me.itemsPanel.Name = StringTable.GetString("", 0)
        Me.itemsPanel.Size = New System.Drawing.Size(857, 315)
        Me.itemsPanel.TabIndex = 20
        '
        'kindTextEdit
        '
        Me.kindTextEdit.Location = New System.Drawing.Point(98, 134)
        Me.kindTextEdit.Name = StringTable.GetString("", 3)
        Me.kindTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.kindTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.kindTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.kindTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.kindTextEdit.Properties.ReadOnly = True
        Me.kindTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.kindTextEdit.TabIndex = 21
        '
        'kindLabel
        '
        Me.kindLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.kindLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.kindLabel.Location = New System.Drawing.Point(3, 137)
        Me.kindLabel.Name = StringTable.GetString("", 1)
        Me.kindLabel.Size = New System.Drawing.Size(89, 13)
        Me.kindLabel.TabIndex = 22
        Me.kindLabel.Text = StringTable.GetString("", 5)
        '
        'sizeTextEdit
        '
        Me.sizeTextEdit.Location = New System.Drawing.Point(98, 160)
        Me.sizeTextEdit.Name = StringTable.GetString("", 4)
        Me.sizeTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.sizeTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.sizeTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.sizeTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.sizeTextEdit.Properties.ReadOnly = True
        Me.sizeTextEdit.Size = New System.Drawing.Size(304, 20)
        Me.sizeTextEdit.TabIndex = 23
        '
        'sizeLabel
        '
        Me.sizeLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.sizeLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.sizeLabel.Location = New System.Drawing.Point(3, 163)
        Me.sizeLabel.Name = StringTable.GetString("", 4)
        Me.sizeLabel.Size = New System.Drawing.Size(89, 13)
        Me.sizeLabel.TabIndex = 24
        Me.sizeLabel.Text = StringTable.GetString("", 8)
        '
        'temperatureTextEdit
        '
        Me.temperatureTextEdit.Location = New System.Drawing.Point(38, 25)
        Me.temperatureTextEdit.Name = StringTable.GetString("", 4)
        Me.temperatureTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.temperatureTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.temperatureTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.temperatureTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.temperatureTextEdit.Properties.ReadOnly = True
        Me.temperatureTextEdit.Size = New System.Drawing.Size(85, 20)
        Me.temperatureTextEdit.TabIndex = 27
        '
        'minTemperatureTextEdit
        '
        Me.minTemperatureTextEdit.Location = New System.Drawing.Point(178, 25)
        Me.minTemperatureTextEdit.Name = StringTable.GetString("", 4)
        Me.minTemperatureTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.minTemperatureTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.minTemperatureTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.minTemperatureTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.minTemperatureTextEdit.Properties.ReadOnly = True
        Me.minTemperatureTextEdit.Size = New System.Drawing.Size(80, 20)
        Me.minTemperatureTextEdit.TabIndex = 28
        '
        'maxTemperatureTextEdit
        '
        Me.maxTemperatureTextEdit.Location = New System.Drawing.Point(309, 25)
        Me.maxTemperatureTextEdit.Name = StringTable.GetString("", 8)
        Me.maxTemperatureTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.maxTemperatureTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.maxTemperatureTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.maxTemperatureTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.maxTemperatureTextEdit.Properties.ReadOnly = True
        Me.maxTemperatureTextEdit.Size = New System.Drawing.Size(73, 20)
        Me.maxTemperatureTextEdit.TabIndex = 29
        '
        'temperatureLabel
        '
        Me.temperatureLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.temperatureLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.temperatureLabel.Location = New System.Drawing.Point(5, 28)
        Me.temperatureLabel.Name = StringTable.GetString("", 6)
        Me.temperatureLabel.Size = New System.Drawing.Size(27, 13)
        Me.temperatureLabel.TabIndex = 30
        Me.temperatureLabel.Text = StringTable.GetString("", 8)
        '
        'minTemperatureLabel
        '
        Me.minTemperatureLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.minTemperatureLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.minTemperatureLabel.Location = New System.Drawing.Point(129, 28)
        Me.minTemperatureLabel.Name = StringTable.GetString("", 3)
        Me.minTemperatureLabel.Size = New System.Drawing.Size(43, 13)
        Me.minTemperatureLabel.TabIndex = 31
        Me.minTemperatureLabel.Text = StringTable.GetString("", 0)
        '
        'maxTemperatureLabel
        '
        Me.maxTemperatureLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.maxTemperatureLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.maxTemperatureLabel.Location = New System.Drawing.Point(264, 28)
        Me.maxTemperatureLabel.Name = StringTable.GetString("", 0)
        Me.maxTemperatureLabel.Size = New System.Drawing.Size(39, 13)
        Me.maxTemperatureLabel.TabIndex = 32
        Me.maxTemperatureLabel.Text = StringTable.GetString("", 8)
        '
        'temperatureGroup
        '
        Me.temperatureGroup.Controls.Add(Me.temperatureTextEdit)
        Me.temperatureGroup.Controls.Add(Me.maxTemperatureLabel)
        Me.temperatureGroup.Controls.Add(Me.minTemperatureTextEdit)
        Me.temperatureGroup.Controls.Add(Me.minTemperatureLabel)
        Me.temperatureGroup.Controls.Add(Me.maxTemperatureTextEdit)
        Me.temperatureGroup.Controls.Add(Me.temperatureLabel)
        Me.temperatureGroup.Location = New System.Drawing.Point(408, 87)
        Me.temperatureGroup.Name = StringTable.GetString("", 4)
        Me.temperatureGroup.Size = New System.Drawing.Size(391, 52)
        Me.temperatureGroup.TabIndex = 32
        Me.temperatureGroup.Text = StringTable.GetString("", 4)
        '
        'countGroup
        '
        Me.countGroup.Controls.Add(Me.countTextEdit)
        Me.countGroup.Controls.Add(Me.totalLabel)
        Me.countGroup.Controls.Add(Me.peakTextEdit)
        Me.countGroup.Controls.Add(Me.peakLabel)
        Me.countGroup.Controls.Add(Me.totalTextEdit)
        Me.countGroup.Controls.Add(Me.countLabel)
        Me.countGroup.Location = New System.Drawing.Point(408, 29)
        Me.countGroup.Name = StringTable.GetString("", 7)
        Me.countGroup.Size = New System.Drawing.Size(391, 52)
        Me.countGroup.TabIndex = 33
        Me.countGroup.Text = StringTable.GetString("", 2)
        '
        'countTextEdit
        '
        Me.countTextEdit.Location = New System.Drawing.Point(83, 25)
        Me.countTextEdit.Name = StringTable.GetString("", 4)
        Me.countTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.countTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.countTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.countTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.countTextEdit.Properties.ReadOnly = True
        Me.countTextEdit.Size = New System.Drawing.Size(54, 20)
        Me.countTextEdit.TabIndex = 27
        '
        'totalLabel
        '
        Me.totalLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.totalLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.totalLabel.Location = New System.Drawing.Point(264, 28)
        Me.totalLabel.Name = StringTable.GetString("", 8)
        Me.totalLabel.Size = New System.Drawing.Size(58, 13)
        Me.totalLabel.TabIndex = 32
        Me.totalLabel.Text = StringTable.GetString("", 1)
        '
        'peakTextEdit
        '
        Me.peakTextEdit.Location = New System.Drawing.Point(204, 25)
        Me.peakTextEdit.Name = StringTable.GetString("", 1)
        Me.peakTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.peakTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.peakTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.peakTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.peakTextEdit.Properties.ReadOnly = True
        Me.peakTextEdit.Size = New System.Drawing.Size(54, 20)
        Me.peakTextEdit.TabIndex = 28
        '
        'peakLabel
        '
        Me.peakLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.peakLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.peakLabel.Location = New System.Drawing.Point(143, 28)
        Me.peakLabel.Name = StringTable.GetString("", 3)
        Me.peakLabel.Size = New System.Drawing.Size(55, 13)
        Me.peakLabel.TabIndex = 31
        Me.peakLabel.Text = StringTable.GetString("", 7)
        '
        'totalTextEdit
        '
        Me.totalTextEdit.Location = New System.Drawing.Point(328, 25)
        Me.totalTextEdit.Name = StringTable.GetString("", 0)
        Me.totalTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.totalTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.totalTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.totalTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.totalTextEdit.Properties.ReadOnly = True
        Me.totalTextEdit.Size = New System.Drawing.Size(54, 20)
        Me.totalTextEdit.TabIndex = 29
        '
        'countLabel
        '
        Me.countLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.countLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.countLabel.Location = New System.Drawing.Point(25, 28)
        Me.countLabel.Name = StringTable.GetString("", 5)
        Me.countLabel.Size = New System.Drawing.Size(52, 13)
        Me.countLabel.TabIndex = 30
        Me.countLabel.Text = StringTable.GetString("", 8)
        '
        'usageGroup
        '
        Me.usageGroup.Controls.Add(Me.usageTextEdit)
        Me.usageGroup.Controls.Add(Me.usageDetailLabel)
        Me.usageGroup.Controls.Add(Me.usageDetailTextEdit)
        Me.usageGroup.Controls.Add(Me.usageLabel)
        Me.usageGroup.Location = New System.Drawing.Point(408, 145)
        Me.usageGroup.Name = StringTable.GetString("", 2)
        Me.usageGroup.Size = New System.Drawing.Size(391, 52)
        Me.usageGroup.TabIndex = 33
        Me.usageGroup.Text = StringTable.GetString("", 3)
        '
        'usageTextEdit
        '
        Me.usageTextEdit.Location = New System.Drawing.Point(83, 25)
        Me.usageTextEdit.Name = StringTable.GetString("", 6)
        Me.usageTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.usageTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.usageTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.usageTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.usageTextEdit.Properties.ReadOnly = True
        Me.usageTextEdit.Size = New System.Drawing.Size(115, 20)
        Me.usageTextEdit.TabIndex = 27
        '
        'usageDetailLabel
        '
        Me.usageDetailLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.usageDetailLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.usageDetailLabel.Location = New System.Drawing.Point(204, 28)
        Me.usageDetailLabel.Name = StringTable.GetString("", 1)
        Me.usageDetailLabel.Size = New System.Drawing.Size(57, 13)
        Me.usageDetailLabel.TabIndex = 32
        Me.usageDetailLabel.Text = StringTable.GetString("", 8)
        '
        'usageDetailTextEdit
        '
        Me.usageDetailTextEdit.Location = New System.Drawing.Point(267, 25)
        Me.usageDetailTextEdit.Name = StringTable.GetString("", 4)
        Me.usageDetailTextEdit.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.usageDetailTextEdit.Properties.Appearance.Options.UseBackColor = True
        Me.usageDetailTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.usageDetailTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.usageDetailTextEdit.Properties.ReadOnly = True
        Me.usageDetailTextEdit.Size = New System.Drawing.Size(115, 20)
        Me.usageDetailTextEdit.TabIndex = 29
        '
        'usageLabel
        '
        Me.usageLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.usageLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.usageLabel.Location = New System.Drawing.Point(30, 28)
        Me.usageLabel.Name = StringTable.GetString("", 8)
        Me.usageLabel.Size = New System.Drawing.Size(47, 13)
        Me.usageLabel.TabIndex = 30
        Me.usageLabel.Text = StringTable.GetString("", 4)
        '
        'EntryEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.pageTitle = StringTable.GetString("", 6)
        Me.Controls.Add(Me.itemsPanel)
        Me.Controls.Add(Me.usageGroup)
        Me.Controls.Add(Me.countGroup)
        Me.Controls.Add(Me.temperatureGroup)
        Me.Controls.Add(Me.sizeTextEdit)
        Me.Controls.Add(Me.sizeLabel)
        Me.Controls.Add(Me.kindTextEdit)
        Me.Controls.Add(Me.kindLabel)
        Me.Controls.Add(Me.descriptionTextEdit)
        Me.Controls.Add(Me.versionTextEdit)
        Me.Controls.Add(Me.selectedItemTextEdit)
        Me.Controls.Add(Me.nameTextEdit)
        Me.Controls.Add(Me.nameLabel)
        Me.Controls.Add(Me.versionLabel)
        Me.Controls.Add(Me.selectedItemLabel)
        Me.Controls.Add(Me.descriptionLabel)
        Me.Name = StringTable.GetString("", 2)
        Me.Size = New System.Drawing.Size(891, 521)
        Me.Controls.SetChildIndex(Me.descriptionLabel, 0)
        Me.Controls.SetChildIndex(Me.selectedItemLabel, 0)
        Me.Controls.SetChildIndex(Me.versionLabel, 0)
        Me.Controls.SetChildIndex(Me.nameLabel, 0)
        Me.Controls.SetChildIndex(Me.nameTextEdit, 0)
        Me.Controls.SetChildIndex(Me.selectedItemTextEdit, 0)
        Me.Controls.SetChildIndex(Me.versionTextEdit, 0)
        Me.Controls.SetChildIndex(Me.descriptionTextEdit, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.Controls.SetChildIndex(Me.kindLabel, 0)
        Me.Controls.SetChildIndex(Me.kindTextEdit, 0)
        Me.Controls.SetChildIndex(Me.sizeLabel, 0)
        Me.Controls.SetChildIndex(Me.sizeTextEdit, 0)
        Me.Controls.SetChildIndex(Me.temperatureGroup, 0)
        Me.Controls.SetChildIndex(Me.countGroup, 0)
        Me.Controls.SetChildIndex(Me.usageGroup, 0)
        Me.Controls.SetChildIndex(Me.itemsPanel, 0)
        CType(Me.nameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.descriptionTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selectedItemTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.versionTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kindTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sizeTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.temperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minTemperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxTemperatureTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.temperatureGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.temperatureGroup.ResumeLayout(False)
        CType(Me.countGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.countGroup.ResumeLayout(False)
        CType(Me.countTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.peakTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.totalTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.usageGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.usageGroup.ResumeLayout(False)
        CType(Me.usageTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.usageDetailTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private WithEvents nameTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents nameLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents descriptionTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents descriptionLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents selectedItemTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents selectedItemLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents versionTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents versionLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents itemsPanel As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents kindTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents kindLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents sizeTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents sizeLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents temperatureTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents minTemperatureTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents maxTemperatureTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents temperatureLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents minTemperatureLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents maxTemperatureLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents temperatureGroup As DevExpress.XtraEditors.GroupControl
    Private WithEvents countGroup As DevExpress.XtraEditors.GroupControl
    Private WithEvents countTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents totalLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents peakTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents peakLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents totalTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents countLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents usageGroup As DevExpress.XtraEditors.GroupControl
    Private WithEvents usageTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents usageDetailLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents usageDetailTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents usageLabel As DevExpress.XtraEditors.LabelControl

End Class
