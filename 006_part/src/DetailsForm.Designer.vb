Partial Class DetailsForm
    Inherits BaseUserControl

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit36 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.TextBox8 = New System.Windows.Forms.Label()
        Me.txt_phisicalDisks_0 = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_name = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_cap = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_phisicalDisks_1 = New DevExpress.XtraEditors.TextEdit()
        Me.txt_phisicalDisks_2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.txt_phisicalDisksInterface_0 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit31 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit32 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit39 = New DevExpress.XtraEditors.TextEdit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_phisicalDisks_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_name.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_phisicalDisks_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_phisicalDisks_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_phisicalDisksInterface_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit39.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(815, 18)
        Me.HeaderLabel.Text = ""
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5057!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.52406!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.472188!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.32757!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50946!))
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit40, 7, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit36, 6, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit27, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit29, 5, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox8, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_phisicalDisks_0, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox6, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_name, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_cap, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit8, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_phisicalDisks_1, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_phisicalDisks_2, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit30, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_phisicalDisksInterface_0, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit14, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit15, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit31, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit9, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit19, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit20, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit16, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit18, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit23, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit17, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit7, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit21, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit24, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit32, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit26, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit22, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit28, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit25, 6, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextEdit39, 7, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 21)
        Me.TableLayoutPanel1.Name = ""
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(809, 180)
        Me.TableLayoutPanel1.TabIndex = 0
        Me.TextEdit40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit40.Enabled = False
        Me.TextEdit40.Location = New System.Drawing.Point(709, 157)
        Me.TextEdit40.Name = ""
        Me.TextEdit40.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit40.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit40.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit40.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit40.Properties.ReadOnly = True
        Me.TextEdit40.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit40.TabIndex = 81
        Me.TextEdit36.AllowDrop = True
        Me.TextEdit36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit36.Enabled = False
        Me.TextEdit36.Location = New System.Drawing.Point(608, 157)
        Me.TextEdit36.Name = ""
        Me.TextEdit36.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit36.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit36.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit36.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit36.Properties.ReadOnly = True
        Me.TextEdit36.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit36.TabIndex = 80
        Me.TextEdit27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit27.Enabled = False
        Me.TextEdit27.Location = New System.Drawing.Point(406, 157)
        Me.TextEdit27.Name = ""
        Me.TextEdit27.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit27.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit27.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit27.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit27.Properties.ReadOnly = True
        Me.TextEdit27.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit27.TabIndex = 79
        Me.TextEdit29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit29.Enabled = False
        Me.TextEdit29.Location = New System.Drawing.Point(507, 157)
        Me.TextEdit29.Name = ""
        Me.TextEdit29.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit29.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit29.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit29.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit29.Properties.ReadOnly = True
        Me.TextEdit29.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit29.TabIndex = 78
        Me.TextBox8.AutoSize = True
        Me.TextBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox8.Location = New System.Drawing.Point(282, 154)
        Me.TextBox8.Name = ""
        Me.TextBox8.Size = New System.Drawing.Size(118, 26)
        Me.TextBox8.TabIndex = 77
        Me.TextBox8.Text = ""
        Me.TextBox8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_phisicalDisks_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_phisicalDisks_0.Enabled = False
        Me.txt_phisicalDisks_0.Location = New System.Drawing.Point(406, 25)
        Me.txt_phisicalDisks_0.Name = ""
        Me.txt_phisicalDisks_0.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_phisicalDisks_0.Properties.Appearance.Options.UseBackColor = True
        Me.txt_phisicalDisks_0.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_phisicalDisks_0.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_phisicalDisks_0.Properties.ReadOnly = True
        Me.txt_phisicalDisks_0.Size = New System.Drawing.Size(95, 20)
        Me.txt_phisicalDisks_0.TabIndex = 40
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(282, 44)
        Me.Label15.Name = ""
        Me.Label15.Size = New System.Drawing.Size(118, 22)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = ""
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(709, 0)
        Me.Label9.Name = ""
        Me.Label9.Size = New System.Drawing.Size(97, 22)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(608, 0)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(95, 22)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(507, 0)
        Me.Label11.Name = ""
        Me.Label11.Size = New System.Drawing.Size(95, 22)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = ""
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(406, 0)
        Me.Label12.Name = ""
        Me.Label12.Size = New System.Drawing.Size(95, 22)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = ""
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox6.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(282, 0)
        Me.TextBox6.Name = ""
        Me.TextBox6.Size = New System.Drawing.Size(118, 22)
        Me.TextBox6.TabIndex = 44
        Me.TextBox6.Text = ""
        Me.TextBox6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 132)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(95, 22)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 110)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(95, 22)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 88)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(95, 22)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 66)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(95, 22)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 44)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(95, 22)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(3, 22)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(95, 22)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_name.Location = New System.Drawing.Point(104, 3)
        Me.txt_name.Name = ""
        Me.txt_name.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_name.Properties.Appearance.Options.UseBackColor = True
        Me.txt_name.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_name.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_name.Properties.ReadOnly = True
        Me.txt_name.Size = New System.Drawing.Size(152, 20)
        Me.txt_name.TabIndex = 31
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(95, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_cap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_cap.Location = New System.Drawing.Point(104, 25)
        Me.txt_cap.Name = ""
        Me.txt_cap.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_cap.Properties.Appearance.Options.UseBackColor = True
        Me.txt_cap.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_cap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_cap.Properties.ReadOnly = True
        Me.txt_cap.Size = New System.Drawing.Size(152, 20)
        Me.txt_cap.TabIndex = 38
        Me.TextEdit3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit3.Location = New System.Drawing.Point(104, 47)
        Me.TextEdit3.Name = ""
        Me.TextEdit3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit3.TabIndex = 39
        Me.TextEdit4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit4.Location = New System.Drawing.Point(104, 69)
        Me.TextEdit4.Name = ""
        Me.TextEdit4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit4.TabIndex = 40
        Me.TextEdit5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit5.Location = New System.Drawing.Point(104, 91)
        Me.TextEdit5.Name = ""
        Me.TextEdit5.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit5.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit5.Properties.ReadOnly = True
        Me.TextEdit5.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit5.TabIndex = 41
        Me.TextEdit6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit6.Location = New System.Drawing.Point(104, 113)
        Me.TextEdit6.Name = ""
        Me.TextEdit6.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit6.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit6.Properties.ReadOnly = True
        Me.TextEdit6.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit6.TabIndex = 42
        Me.TextEdit8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit8.Location = New System.Drawing.Point(104, 135)
        Me.TextEdit8.Name = ""
        Me.TextEdit8.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit8.Properties.ReadOnly = True
        Me.TextEdit8.Size = New System.Drawing.Size(152, 20)
        Me.TextEdit8.TabIndex = 43
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(282, 22)
        Me.Label13.Name = ""
        Me.Label13.Size = New System.Drawing.Size(118, 22)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = ""
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(282, 66)
        Me.Label14.Name = ""
        Me.Label14.Size = New System.Drawing.Size(118, 22)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = ""
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(282, 88)
        Me.Label16.Name = ""
        Me.Label16.Size = New System.Drawing.Size(118, 22)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = ""
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(282, 110)
        Me.Label17.Name = ""
        Me.Label17.Size = New System.Drawing.Size(118, 22)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = ""
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(282, 132)
        Me.Label18.Name = ""
        Me.Label18.Size = New System.Drawing.Size(118, 22)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = ""
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_phisicalDisks_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_phisicalDisks_1.Enabled = False
        Me.txt_phisicalDisks_1.Location = New System.Drawing.Point(507, 25)
        Me.txt_phisicalDisks_1.Name = ""
        Me.txt_phisicalDisks_1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_phisicalDisks_1.Properties.Appearance.Options.UseBackColor = True
        Me.txt_phisicalDisks_1.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_phisicalDisks_1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_phisicalDisks_1.Properties.ReadOnly = True
        Me.txt_phisicalDisks_1.Size = New System.Drawing.Size(95, 20)
        Me.txt_phisicalDisks_1.TabIndex = 54
        Me.txt_phisicalDisks_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_phisicalDisks_2.Enabled = False
        Me.txt_phisicalDisks_2.Location = New System.Drawing.Point(608, 25)
        Me.txt_phisicalDisks_2.Name = ""
        Me.txt_phisicalDisks_2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_phisicalDisks_2.Properties.Appearance.Options.UseBackColor = True
        Me.txt_phisicalDisks_2.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_phisicalDisks_2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_phisicalDisks_2.Properties.ReadOnly = True
        Me.txt_phisicalDisks_2.Size = New System.Drawing.Size(95, 20)
        Me.txt_phisicalDisks_2.TabIndex = 55
        Me.TextEdit30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit30.Enabled = False
        Me.TextEdit30.Location = New System.Drawing.Point(709, 25)
        Me.TextEdit30.Name = ""
        Me.TextEdit30.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit30.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit30.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit30.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit30.Properties.ReadOnly = True
        Me.TextEdit30.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit30.TabIndex = 56
        Me.txt_phisicalDisksInterface_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_phisicalDisksInterface_0.Enabled = False
        Me.txt_phisicalDisksInterface_0.Location = New System.Drawing.Point(406, 47)
        Me.txt_phisicalDisksInterface_0.Name = ""
        Me.txt_phisicalDisksInterface_0.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_phisicalDisksInterface_0.Properties.Appearance.Options.UseBackColor = True
        Me.txt_phisicalDisksInterface_0.Properties.Appearance.Options.UseTextOptions = True
        Me.txt_phisicalDisksInterface_0.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txt_phisicalDisksInterface_0.Properties.ReadOnly = True
        Me.txt_phisicalDisksInterface_0.Size = New System.Drawing.Size(95, 20)
        Me.txt_phisicalDisksInterface_0.TabIndex = 57
        Me.TextEdit14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit14.Enabled = False
        Me.TextEdit14.Location = New System.Drawing.Point(507, 47)
        Me.TextEdit14.Name = ""
        Me.TextEdit14.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit14.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit14.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit14.Properties.ReadOnly = True
        Me.TextEdit14.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit14.TabIndex = 58
        Me.TextEdit15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit15.Enabled = False
        Me.TextEdit15.Location = New System.Drawing.Point(608, 47)
        Me.TextEdit15.Name = ""
        Me.TextEdit15.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit15.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit15.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit15.Properties.ReadOnly = True
        Me.TextEdit15.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit15.TabIndex = 59
        Me.TextEdit31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit31.Enabled = False
        Me.TextEdit31.Location = New System.Drawing.Point(709, 47)
        Me.TextEdit31.Name = ""
        Me.TextEdit31.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit31.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit31.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit31.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit31.Properties.ReadOnly = True
        Me.TextEdit31.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit31.TabIndex = 60
        Me.TextEdit9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit9.Enabled = False
        Me.TextEdit9.Location = New System.Drawing.Point(406, 69)
        Me.TextEdit9.Name = ""
        Me.TextEdit9.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit9.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit9.Properties.ReadOnly = True
        Me.TextEdit9.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit9.TabIndex = 61
        Me.TextEdit19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit19.Enabled = False
        Me.TextEdit19.Location = New System.Drawing.Point(507, 69)
        Me.TextEdit19.Name = ""
        Me.TextEdit19.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit19.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit19.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit19.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit19.Properties.ReadOnly = True
        Me.TextEdit19.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit19.TabIndex = 62
        Me.TextEdit20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit20.Enabled = False
        Me.TextEdit20.Location = New System.Drawing.Point(608, 69)
        Me.TextEdit20.Name = ""
        Me.TextEdit20.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit20.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit20.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit20.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit20.Properties.ReadOnly = True
        Me.TextEdit20.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit20.TabIndex = 63
        Me.TextEdit16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit16.Enabled = False
        Me.TextEdit16.Location = New System.Drawing.Point(709, 69)
        Me.TextEdit16.Name = ""
        Me.TextEdit16.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit16.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit16.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit16.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit16.Properties.ReadOnly = True
        Me.TextEdit16.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit16.TabIndex = 64
        Me.TextEdit18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit18.Enabled = False
        Me.TextEdit18.Location = New System.Drawing.Point(406, 91)
        Me.TextEdit18.Name = ""
        Me.TextEdit18.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit18.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit18.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit18.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit18.Properties.ReadOnly = True
        Me.TextEdit18.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit18.TabIndex = 65
        Me.TextEdit23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit23.Enabled = False
        Me.TextEdit23.Location = New System.Drawing.Point(507, 91)
        Me.TextEdit23.Name = ""
        Me.TextEdit23.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit23.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit23.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit23.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit23.Properties.ReadOnly = True
        Me.TextEdit23.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit23.TabIndex = 66
        Me.TextEdit17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit17.Enabled = False
        Me.TextEdit17.Location = New System.Drawing.Point(608, 91)
        Me.TextEdit17.Name = ""
        Me.TextEdit17.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit17.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit17.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit17.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit17.Properties.ReadOnly = True
        Me.TextEdit17.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit17.TabIndex = 67
        Me.TextEdit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit7.Enabled = False
        Me.TextEdit7.Location = New System.Drawing.Point(709, 91)
        Me.TextEdit7.Name = ""
        Me.TextEdit7.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit7.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit7.Properties.ReadOnly = True
        Me.TextEdit7.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit7.TabIndex = 68
        Me.TextEdit21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit21.Enabled = False
        Me.TextEdit21.Location = New System.Drawing.Point(406, 113)
        Me.TextEdit21.Name = ""
        Me.TextEdit21.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit21.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit21.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit21.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit21.Properties.ReadOnly = True
        Me.TextEdit21.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit21.TabIndex = 69
        Me.TextEdit24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit24.Enabled = False
        Me.TextEdit24.Location = New System.Drawing.Point(507, 113)
        Me.TextEdit24.Name = ""
        Me.TextEdit24.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit24.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit24.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit24.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit24.Properties.ReadOnly = True
        Me.TextEdit24.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit24.TabIndex = 70
        Me.TextEdit32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit32.Enabled = False
        Me.TextEdit32.Location = New System.Drawing.Point(608, 113)
        Me.TextEdit32.Name = ""
        Me.TextEdit32.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit32.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit32.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit32.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit32.Properties.ReadOnly = True
        Me.TextEdit32.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit32.TabIndex = 71
        Me.TextEdit26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit26.Enabled = False
        Me.TextEdit26.Location = New System.Drawing.Point(709, 113)
        Me.TextEdit26.Name = ""
        Me.TextEdit26.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit26.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit26.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit26.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit26.Properties.ReadOnly = True
        Me.TextEdit26.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit26.TabIndex = 72
        Me.TextEdit22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit22.Enabled = False
        Me.TextEdit22.Location = New System.Drawing.Point(406, 135)
        Me.TextEdit22.Name = ""
        Me.TextEdit22.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit22.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit22.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit22.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit22.Properties.ReadOnly = True
        Me.TextEdit22.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit22.TabIndex = 73
        Me.TextEdit28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit28.Enabled = False
        Me.TextEdit28.Location = New System.Drawing.Point(507, 135)
        Me.TextEdit28.Name = ""
        Me.TextEdit28.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit28.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit28.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit28.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit28.Properties.ReadOnly = True
        Me.TextEdit28.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit28.TabIndex = 74
        Me.TextEdit25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit25.Enabled = False
        Me.TextEdit25.Location = New System.Drawing.Point(608, 135)
        Me.TextEdit25.Name = ""
        Me.TextEdit25.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit25.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit25.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit25.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit25.Properties.ReadOnly = True
        Me.TextEdit25.Size = New System.Drawing.Size(95, 20)
        Me.TextEdit25.TabIndex = 75
        Me.TextEdit39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextEdit39.Enabled = False
        Me.TextEdit39.Location = New System.Drawing.Point(709, 135)
        Me.TextEdit39.Name = ""
        Me.TextEdit39.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextEdit39.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit39.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit39.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit39.Properties.ReadOnly = True
        Me.TextEdit39.Size = New System.Drawing.Size(97, 20)
        Me.TextEdit39.TabIndex = 76
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.pageTitle = ""
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(815, 205)
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_phisicalDisks_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_name.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_cap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_phisicalDisks_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_phisicalDisks_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_phisicalDisksInterface_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit39.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents txt_name As DevExpress.XtraEditors.TextEdit
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents TextBox6 As System.Windows.Forms.Label
    Private WithEvents txt_cap As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents txt_phisicalDisks_0 As DevExpress.XtraEditors.TextEdit
    Private WithEvents txt_phisicalDisks_1 As DevExpress.XtraEditors.TextEdit
    Private WithEvents txt_phisicalDisks_2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Private WithEvents txt_phisicalDisksInterface_0 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit39 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit40 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit36 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextBox8 As System.Windows.Forms.Label
End Class
