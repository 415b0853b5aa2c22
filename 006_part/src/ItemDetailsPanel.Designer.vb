Partial Class ItemDetailsPanel
	Inherits BaseUserControl

	'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows Form 디자이너에 필요합니다.
	Private components As System.ComponentModel.IContainer

	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	Private Sub InitializeComponent()
Me.gb = New DevExpress.XtraEditors.GroupControl
Me.lb1 = New DevExpress.XtraEditors.LabelControl
Me.te1 = New DevExpress.XtraEditors.TextEdit
Me.lb2 = New DevExpress.XtraEditors.LabelControl
Me.lb3 = New DevExpress.XtraEditors.LabelControl
Me.te6 = New DevExpress.XtraEditors.TextEdit
Me.te7 = New DevExpress.XtraEditors.TextEdit
Me.lb4 = New DevExpress.XtraEditors.LabelControl
Me.lb5 = New DevExpress.XtraEditors.LabelControl
Me.te8 = New DevExpress.XtraEditors.TextEdit
Me.te9 = New DevExpress.XtraEditors.TextEdit
Me.te5 = New DevExpress.XtraEditors.TextEdit
Me.lb6 = New DevExpress.XtraEditors.LabelControl
Me.gb1 = New DevExpress.XtraEditors.GroupControl
Me.lb10 = New DevExpress.XtraEditors.LabelControl
Me.te14 = New DevExpress.XtraEditors.TextEdit
Me.lb11 = New DevExpress.XtraEditors.LabelControl
Me.te15 = New DevExpress.XtraEditors.TextEdit
Me.lb12 = New DevExpress.XtraEditors.LabelControl
Me.te16 = New DevExpress.XtraEditors.TextEdit
Me.gb4 = New DevExpress.XtraEditors.GroupControl
Me.lb21 = New DevExpress.XtraEditors.LabelControl
Me.te31 = New DevExpress.XtraEditors.TextEdit
Me.lb22 = New DevExpress.XtraEditors.LabelControl
Me.lb23 = New DevExpress.XtraEditors.LabelControl
Me.te33 = New DevExpress.XtraEditors.TextEdit
Me.te32 = New DevExpress.XtraEditors.TextEdit
Me.gb5 = New DevExpress.XtraEditors.GroupControl
Me.lb26 = New DevExpress.XtraEditors.LabelControl
Me.te34 = New DevExpress.XtraEditors.TextEdit
Me.lb27 = New DevExpress.XtraEditors.LabelControl
Me.te35 = New DevExpress.XtraEditors.TextEdit
Me.lb28 = New DevExpress.XtraEditors.LabelControl
Me.lb29 = New DevExpress.XtraEditors.LabelControl
Me.te40 = New DevExpress.XtraEditors.TextEdit
Me.te36 = New DevExpress.XtraEditors.TextEdit
Me.gb7 = New DevExpress.XtraEditors.GroupControl
Me.te42 = New DevExpress.XtraEditors.TextEdit
Me.lb30 = New DevExpress.XtraEditors.LabelControl
Me.te41 = New DevExpress.XtraEditors.TextEdit
Me.lb31 = New DevExpress.XtraEditors.LabelControl
Me.te38 = New DevExpress.XtraEditors.TextEdit
Me.lb32 = New DevExpress.XtraEditors.LabelControl
Me.te37 = New DevExpress.XtraEditors.TextEdit
Me.lb35 = New DevExpress.XtraEditors.LabelControl
Me.te43 = New DevExpress.XtraEditors.TextEdit
Me.lb36 = New DevExpress.XtraEditors.LabelControl
Me.te44 = New DevExpress.XtraEditors.TextEdit
Me.lb37 = New DevExpress.XtraEditors.LabelControl
Me.te45 = New DevExpress.XtraEditors.TextEdit
Me.lb38 = New DevExpress.XtraEditors.LabelControl
Me.te46 = New DevExpress.XtraEditors.TextEdit
Me.lb39 = New DevExpress.XtraEditors.LabelControl
CType(Me.gb, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gb.SuspendLayout()
CType(Me.te1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.gb1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gb1.SuspendLayout()
CType(Me.te14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.gb4, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gb4.SuspendLayout()
CType(Me.te31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.gb5, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gb5.SuspendLayout()
CType(Me.te34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te40.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.gb7, System.ComponentModel.ISupportInitialize).BeginInit()
Me.gb7.SuspendLayout()
CType(Me.te42.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te43.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te44.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te45.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.te46.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'lbHeader
'
Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
Me.HeaderLabel.Size = New System.Drawing.Size(914, 18)
Me.HeaderLabel.Text = "사용자 정보"
'
'gb
'
Me.gb.Controls.Add(Me.lb1)
Me.gb.Controls.Add(Me.te1)
Me.gb.Controls.Add(Me.lb2)
Me.gb.Controls.Add(Me.lb3)
Me.gb.Controls.Add(Me.te6)
Me.gb.Controls.Add(Me.te7)
Me.gb.Controls.Add(Me.lb4)
Me.gb.Controls.Add(Me.lb5)
Me.gb.Controls.Add(Me.te8)
Me.gb.Controls.Add(Me.te9)
Me.gb.Controls.Add(Me.te5)
Me.gb.Controls.Add(Me.lb6)
Me.gb.Location = New System.Drawing.Point(3, 21)
Me.gb.Name = "gb"
Me.gb.Size = New System.Drawing.Size(494, 129)
Me.gb.TabIndex = 6
Me.gb.Text = "정보"
'
'lb1
'
Me.lb1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb1.Location = New System.Drawing.Point(3, 106)
Me.lb1.Name = "lb1"
Me.lb1.Size = New System.Drawing.Size(95, 13)
Me.lb1.TabIndex = 32
Me.lb1.Text = "계정"
'
'te1
'
Me.te1.Location = New System.Drawing.Point(101, 103)
Me.te1.Name = "te1"
Me.te1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te1.Properties.Appearance.Options.UseBackColor = True
Me.te1.Properties.Appearance.Options.UseTextOptions = True
Me.te1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te1.Properties.ReadOnly = True
Me.te1.Size = New System.Drawing.Size(388, 20)
Me.te1.TabIndex = 34
'
'lb2
'
Me.lb2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb2.Location = New System.Drawing.Point(3, 80)
Me.lb2.Name = "lb2"
Me.lb2.Size = New System.Drawing.Size(95, 13)
Me.lb2.TabIndex = 28
Me.lb2.Text = "호스트명"
'
'lb3
'
Me.lb3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb3.Location = New System.Drawing.Point(242, 80)
Me.lb3.Name = "lb3"
Me.lb3.Size = New System.Drawing.Size(101, 13)
Me.lb3.TabIndex = 29
Me.lb3.Text = "사용자명"
'
'te6
'
Me.te6.Location = New System.Drawing.Point(349, 77)
Me.te6.Name = "te6"
Me.te6.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te6.Properties.Appearance.Options.UseBackColor = True
Me.te6.Properties.Appearance.Options.UseTextOptions = True
Me.te6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te6.Properties.ReadOnly = True
Me.te6.Size = New System.Drawing.Size(140, 20)
Me.te6.TabIndex = 31
'
'te7
'
Me.te7.Location = New System.Drawing.Point(101, 77)
Me.te7.Name = "te7"
Me.te7.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te7.Properties.Appearance.Options.UseBackColor = True
Me.te7.Properties.Appearance.Options.UseTextOptions = True
Me.te7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te7.Properties.ReadOnly = True
Me.te7.Size = New System.Drawing.Size(140, 20)
Me.te7.TabIndex = 30
'
'lb4
'
Me.lb4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb4.Location = New System.Drawing.Point(3, 54)
Me.lb4.Name = "lb4"
Me.lb4.Size = New System.Drawing.Size(95, 13)
Me.lb4.TabIndex = 24
Me.lb4.Text = "ip주소"
'
'lb5
'
Me.lb5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb5.Location = New System.Drawing.Point(242, 54)
Me.lb5.Name = "lb5"
Me.lb5.Size = New System.Drawing.Size(101, 13)
Me.lb5.TabIndex = 25
Me.lb5.Text = "mac주소"
'
'te8
'
Me.te8.Location = New System.Drawing.Point(349, 51)
Me.te8.Name = "te8"
Me.te8.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te8.Properties.Appearance.Options.UseBackColor = True
Me.te8.Properties.Appearance.Options.UseTextOptions = True
Me.te8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te8.Properties.ReadOnly = True
Me.te8.Size = New System.Drawing.Size(140, 20)
Me.te8.TabIndex = 27
'
'te9
'
Me.te9.Location = New System.Drawing.Point(101, 51)
Me.te9.Name = "te9"
Me.te9.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te9.Properties.Appearance.Options.UseBackColor = True
Me.te9.Properties.Appearance.Options.UseTextOptions = True
Me.te9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te9.Properties.ReadOnly = True
Me.te9.Size = New System.Drawing.Size(140, 20)
Me.te9.TabIndex = 26
'
'te5
'
Me.te5.Location = New System.Drawing.Point(101, 25)
Me.te5.Name = "te5"
Me.te5.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te5.Properties.Appearance.Options.UseBackColor = True
Me.te5.Properties.Appearance.Options.UseTextOptions = True
Me.te5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te5.Properties.ReadOnly = True
Me.te5.Size = New System.Drawing.Size(388, 20)
Me.te5.TabIndex = 8
'
'lb6
'
Me.lb6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb6.Location = New System.Drawing.Point(3, 28)
Me.lb6.Name = "lb6"
Me.lb6.Size = New System.Drawing.Size(95, 13)
Me.lb6.TabIndex = 9
Me.lb6.Text = "컴퓨터명"
'
'gb1
'
Me.gb1.Controls.Add(Me.lb10)
Me.gb1.Controls.Add(Me.te14)
Me.gb1.Controls.Add(Me.lb11)
Me.gb1.Controls.Add(Me.te15)
Me.gb1.Controls.Add(Me.lb12)
Me.gb1.Controls.Add(Me.te16)
Me.gb1.Location = New System.Drawing.Point(3, 156)
Me.gb1.Name = "gb1"
Me.gb1.Size = New System.Drawing.Size(494, 82)
Me.gb1.TabIndex = 7
Me.gb1.Text = "윈도우"
'
'lb10
'
Me.lb10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb10.Location = New System.Drawing.Point(256, 54)
Me.lb10.Name = "lb10"
Me.lb10.Size = New System.Drawing.Size(87, 13)
Me.lb10.TabIndex = 31
Me.lb10.Text = "시스템디렉토리"
'
'te14
'
Me.te14.Location = New System.Drawing.Point(349, 51)
Me.te14.Name = "te14"
Me.te14.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te14.Properties.Appearance.Options.UseBackColor = True
Me.te14.Properties.Appearance.Options.UseTextOptions = True
Me.te14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te14.Properties.ReadOnly = True
Me.te14.Size = New System.Drawing.Size(140, 20)
Me.te14.TabIndex = 32
'
'lb11
'
Me.lb11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb11.Location = New System.Drawing.Point(8, 54)
Me.lb11.Name = "lb11"
Me.lb11.Size = New System.Drawing.Size(90, 13)
Me.lb11.TabIndex = 29
Me.lb11.Text = "윈도우 디렉토리"
'
'te15
'
Me.te15.Location = New System.Drawing.Point(101, 51)
Me.te15.Name = "te15"
Me.te15.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te15.Properties.Appearance.Options.UseBackColor = True
Me.te15.Properties.Appearance.Options.UseTextOptions = True
Me.te15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te15.Properties.ReadOnly = True
Me.te15.Size = New System.Drawing.Size(140, 20)
Me.te15.TabIndex = 30
'
'lb12
'
Me.lb12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb12.Location = New System.Drawing.Point(8, 28)
Me.lb12.Name = "lb12"
Me.lb12.Size = New System.Drawing.Size(90, 13)
Me.lb12.TabIndex = 27
Me.lb12.Text = "윈도우 제품명"
'
'te16
'
Me.te16.Location = New System.Drawing.Point(101, 25)
Me.te16.Name = "te16"
Me.te16.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te16.Properties.Appearance.Options.UseBackColor = True
Me.te16.Properties.Appearance.Options.UseTextOptions = True
Me.te16.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te16.Properties.ReadOnly = True
Me.te16.Size = New System.Drawing.Size(388, 20)
Me.te16.TabIndex = 28
'
'gb4
'
Me.gb4.Controls.Add(Me.lb21)
Me.gb4.Controls.Add(Me.te31)
Me.gb4.Controls.Add(Me.lb22)
Me.gb4.Controls.Add(Me.lb23)
Me.gb4.Controls.Add(Me.te33)
Me.gb4.Controls.Add(Me.te32)
Me.gb4.Location = New System.Drawing.Point(3, 244)
Me.gb4.Name = "gb4"
Me.gb4.Size = New System.Drawing.Size(494, 77)
Me.gb4.TabIndex = 7
Me.gb4.Text = "프로세서"
'
'lb21
'
Me.lb21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb21.Enabled = False
Me.lb21.Location = New System.Drawing.Point(3, 54)
Me.lb21.Name = "lb21"
Me.lb21.Size = New System.Drawing.Size(95, 13)
Me.lb21.TabIndex = 35
Me.lb21.Text = "코어수"
'
'te31
'
Me.te31.Enabled = False
Me.te31.Location = New System.Drawing.Point(101, 25)
Me.te31.Name = "te31"
Me.te31.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te31.Properties.Appearance.Options.UseBackColor = True
Me.te31.Properties.Appearance.Options.UseTextOptions = True
Me.te31.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te31.Properties.ReadOnly = True
Me.te31.Size = New System.Drawing.Size(388, 20)
Me.te31.TabIndex = 35
'
'lb22
'
Me.lb22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb22.Enabled = False
Me.lb22.Location = New System.Drawing.Point(247, 54)
Me.lb22.Name = "lb22"
Me.lb22.Size = New System.Drawing.Size(96, 13)
Me.lb22.TabIndex = 36
Me.lb22.Text = "로지컬 프로세서수"
'
'lb23
'
Me.lb23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb23.Enabled = False
Me.lb23.Location = New System.Drawing.Point(17, 28)
Me.lb23.Name = "lb23"
Me.lb23.Size = New System.Drawing.Size(81, 13)
Me.lb23.TabIndex = 36
Me.lb23.Text = "프로세서명"
'
'te33
'
Me.te33.Enabled = False
Me.te33.Location = New System.Drawing.Point(349, 51)
Me.te33.Name = "te33"
Me.te33.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te33.Properties.Appearance.Options.UseBackColor = True
Me.te33.Properties.Appearance.Options.UseTextOptions = True
Me.te33.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te33.Properties.ReadOnly = True
Me.te33.Size = New System.Drawing.Size(140, 20)
Me.te33.TabIndex = 38
'
'te32
'
Me.te32.Enabled = False
Me.te32.Location = New System.Drawing.Point(101, 51)
Me.te32.Name = "te32"
Me.te32.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te32.Properties.Appearance.Options.UseBackColor = True
Me.te32.Properties.Appearance.Options.UseTextOptions = True
Me.te32.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te32.Properties.ReadOnly = True
Me.te32.Size = New System.Drawing.Size(140, 20)
Me.te32.TabIndex = 37
'
'gb5
'
Me.gb5.Controls.Add(Me.lb26)
Me.gb5.Controls.Add(Me.te34)
Me.gb5.Controls.Add(Me.lb27)
Me.gb5.Controls.Add(Me.te35)
Me.gb5.Controls.Add(Me.lb28)
Me.gb5.Controls.Add(Me.lb29)
Me.gb5.Controls.Add(Me.te40)
Me.gb5.Controls.Add(Me.te36)
Me.gb5.Location = New System.Drawing.Point(503, 21)
Me.gb5.Name = "gb5"
Me.gb5.Size = New System.Drawing.Size(408, 77)
Me.gb5.TabIndex = 41
Me.gb5.Text = "네트워크"
'
'lb26
'
Me.lb26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb26.Location = New System.Drawing.Point(192, 28)
Me.lb26.Name = "lb26"
Me.lb26.Size = New System.Drawing.Size(84, 13)
Me.lb26.TabIndex = 42
Me.lb26.Text = "라벨"
'
'te34
'
Me.te34.Location = New System.Drawing.Point(282, 25)
Me.te34.Name = "te34"
Me.te34.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te34.Properties.Appearance.Options.UseBackColor = True
Me.te34.Properties.Appearance.Options.UseTextOptions = True
Me.te34.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te34.Properties.ReadOnly = True
Me.te34.Size = New System.Drawing.Size(121, 20)
Me.te34.TabIndex = 41
'
'lb27
'
Me.lb27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb27.Location = New System.Drawing.Point(6, 54)
Me.lb27.Name = "lb27"
Me.lb27.Size = New System.Drawing.Size(47, 13)
Me.lb27.TabIndex = 35
Me.lb27.Text = "파일시스템"
'
'te35
'
Me.te35.Location = New System.Drawing.Point(59, 25)
Me.te35.Name = "te35"
Me.te35.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te35.Properties.Appearance.Options.UseBackColor = True
Me.te35.Properties.Appearance.Options.UseTextOptions = True
Me.te35.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te35.Properties.ReadOnly = True
Me.te35.Size = New System.Drawing.Size(127, 20)
Me.te35.TabIndex = 35
'
'lb28
'
Me.lb28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb28.Location = New System.Drawing.Point(192, 54)
Me.lb28.Name = "lb28"
Me.lb28.Size = New System.Drawing.Size(84, 13)
Me.lb28.TabIndex = 36
Me.lb28.Text = "용량"
'
'lb29
'
Me.lb29.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lb29.Location = New System.Drawing.Point(6, 28)
Me.lb29.Name = "lb29"
Me.lb29.Size = New System.Drawing.Size(47, 13)
Me.lb29.TabIndex = 36
Me.lb29.Text = ""
'
'te40
'
Me.te40.Location = New System.Drawing.Point(282, 51)
Me.te40.Name = "te40"
Me.te40.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te40.Properties.Appearance.Options.UseBackColor = True
Me.te40.Properties.Appearance.Options.UseTextOptions = True
Me.te40.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te40.Properties.ReadOnly = True
Me.te40.Size = New System.Drawing.Size(121, 20)
Me.te40.TabIndex = 38
'
'te36
'
Me.te36.Location = New System.Drawing.Point(59, 51)
Me.te36.Name = "te36"
Me.te36.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te36.Properties.Appearance.Options.UseBackColor = True
Me.te36.Properties.Appearance.Options.UseTextOptions = True
Me.te36.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te36.Properties.ReadOnly = True
Me.te36.Size = New System.Drawing.Size(127, 20)
Me.te36.TabIndex = 37
'
'gb7
'
Me.gb7.Controls.Add(Me.te42)
Me.gb7.Controls.Add(Me.lb30)
Me.gb7.Controls.Add(Me.te41)
Me.gb7.Controls.Add(Me.lb31)
Me.gb7.Controls.Add(Me.te38)
Me.gb7.Controls.Add(Me.lb32)
Me.gb7.Controls.Add(Me.te37)
Me.gb7.Controls.Add(Me.lb35)
Me.gb7.Controls.Add(Me.te43)
Me.gb7.Controls.Add(Me.lb36)
Me.gb7.Controls.Add(Me.te44)
Me.gb7.Controls.Add(Me.lb37)
Me.gb7.Controls.Add(Me.te45)
Me.gb7.Controls.Add(Me.lb38)
Me.gb7.Controls.Add(Me.te46)
Me.gb7.Controls.Add(Me.lb39)
Me.gb7.Location = New System.Drawing.Point(503, 104)
Me.gb7.Name = "gb7"
Me.gb7.Size = New System.Drawing.Size(408, 234)
Me.gb7.TabIndex = 41
Me.gb7.Text = "디스크"
'
'te42
'
Me.te42.Location = New System.Drawing.Point(282, 207)
Me.te42.Name = "te42"
Me.te42.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te42.Properties.Appearance.Options.UseBackColor = True
Me.te42.Properties.Appearance.Options.UseTextOptions = True
Me.te42.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te42.Properties.ReadOnly = True
Me.te42.Size = New System.Drawing.Size(121, 20)
Me.te42.TabIndex = 49
'
'lb30
'
Me.lb30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb30.Location = New System.Drawing.Point(6, 210)
Me.lb30.Name = "lb30"
Me.lb30.Size = New System.Drawing.Size(270, 13)
Me.lb30.TabIndex = 50
Me.lb30.Text = "AT 파일명"
'
'te41
'
Me.te41.Location = New System.Drawing.Point(282, 181)
Me.te41.Name = "te41"
Me.te41.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te41.Properties.Appearance.Options.UseBackColor = True
Me.te41.Properties.Appearance.Options.UseTextOptions = True
Me.te41.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te41.Properties.ReadOnly = True
Me.te41.Size = New System.Drawing.Size(121, 20)
Me.te41.TabIndex = 47
'
'lb31
'
Me.lb31.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb31.Location = New System.Drawing.Point(6, 184)
Me.lb31.Name = "lb31"
Me.lb31.Size = New System.Drawing.Size(270, 13)
Me.lb31.TabIndex = 48
Me.lb31.Text = "파일 시스템"
'
'te38
'
Me.te38.Location = New System.Drawing.Point(282, 155)
Me.te38.Name = "te38"
Me.te38.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te38.Properties.Appearance.Options.UseBackColor = True
Me.te38.Properties.Appearance.Options.UseTextOptions = True
Me.te38.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te38.Properties.ReadOnly = True
Me.te38.Size = New System.Drawing.Size(121, 20)
Me.te38.TabIndex = 45
'
'lb32
'
Me.lb32.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb32.Location = New System.Drawing.Point(6, 158)
Me.lb32.Name = "lb32"
Me.lb32.Size = New System.Drawing.Size(270, 13)
Me.lb32.TabIndex = 46
Me.lb32.Text = "디스플레이"
'
'te37
'
Me.te37.Location = New System.Drawing.Point(282, 129)
Me.te37.Name = "te37"
Me.te37.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te37.Properties.Appearance.Options.UseBackColor = True
Me.te37.Properties.Appearance.Options.UseTextOptions = True
Me.te37.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te37.Properties.ReadOnly = True
Me.te37.Size = New System.Drawing.Size(121, 20)
Me.te37.TabIndex = 43
'
'lb35
'
Me.lb35.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb35.Location = New System.Drawing.Point(6, 132)
Me.lb35.Name = "lb35"
Me.lb35.Size = New System.Drawing.Size(270, 13)
Me.lb35.TabIndex = 44
Me.lb35.Text = "해상도"
'
'te43
'
Me.te43.Location = New System.Drawing.Point(282, 103)
Me.te43.Name = "te43"
Me.te43.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te43.Properties.Appearance.Options.UseBackColor = True
Me.te43.Properties.Appearance.Options.UseTextOptions = True
Me.te43.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te43.Properties.ReadOnly = True
Me.te43.Size = New System.Drawing.Size(121, 20)
Me.te43.TabIndex = 41
'
'lb36
'
Me.lb36.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb36.Location = New System.Drawing.Point(6, 106)
Me.lb36.Name = "lb36"
Me.lb36.Size = New System.Drawing.Size(270, 13)
Me.lb36.TabIndex = 42
Me.lb36.Text = "새로고침"
'
'te44
'
Me.te44.Location = New System.Drawing.Point(282, 77)
Me.te44.Name = "te44"
Me.te44.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te44.Properties.Appearance.Options.UseBackColor = True
Me.te44.Properties.Appearance.Options.UseTextOptions = True
Me.te44.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te44.Properties.ReadOnly = True
Me.te44.Size = New System.Drawing.Size(121, 20)
Me.te44.TabIndex = 39
'
'lb37
'
Me.lb37.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb37.Location = New System.Drawing.Point(6, 80)
Me.lb37.Name = "lb37"
Me.lb37.Size = New System.Drawing.Size(270, 13)
Me.lb37.TabIndex = 40
Me.lb37.Text = "어댑터"
'
'te45
'
Me.te45.Location = New System.Drawing.Point(282, 51)
Me.te45.Name = "te45"
Me.te45.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te45.Properties.Appearance.Options.UseBackColor = True
Me.te45.Properties.Appearance.Options.UseTextOptions = True
Me.te45.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te45.Properties.ReadOnly = True
Me.te45.Size = New System.Drawing.Size(121, 20)
Me.te45.TabIndex = 37
'
'lb38
'
Me.lb38.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb38.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb38.Location = New System.Drawing.Point(6, 54)
Me.lb38.Name = "lb38"
Me.lb38.Size = New System.Drawing.Size(270, 13)
Me.lb38.TabIndex = 38
Me.lb38.Text = "최고 주파수"
'
'te46
'
Me.te46.Location = New System.Drawing.Point(282, 25)
Me.te46.Name = "te46"
Me.te46.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
Me.te46.Properties.Appearance.Options.UseBackColor = True
Me.te46.Properties.Appearance.Options.UseTextOptions = True
Me.te46.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
Me.te46.Properties.ReadOnly = True
Me.te46.Size = New System.Drawing.Size(121, 20)
Me.te46.TabIndex = 35
'
'lb39
'
Me.lb39.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lb39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
Me.lb39.Location = New System.Drawing.Point(6, 28)
Me.lb39.Name = "lb39"
Me.lb39.Size = New System.Drawing.Size(270, 13)
Me.lb39.TabIndex = 36
Me.lb39.Text = "최소 주파수"
'
'ItemDetailsPanel
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.pageTitle = "비디오"
Me.Controls.Add(Me.gb)
Me.Controls.Add(Me.gb1)
Me.Controls.Add(Me.gb7)
Me.Controls.Add(Me.gb5)
Me.Controls.Add(Me.gb4)
Me.Name = "ItemDetailsPanel"
Me.Size = New System.Drawing.Size(914, 446)
Me.Controls.SetChildIndex(Me.gb4, 0)
Me.Controls.SetChildIndex(Me.gb5, 0)
Me.Controls.SetChildIndex(Me.gb7, 0)
Me.Controls.SetChildIndex(Me.gb1, 0)
Me.Controls.SetChildIndex(Me.gb, 0)
Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
CType(Me.gb, System.ComponentModel.ISupportInitialize).EndInit()
Me.gb.ResumeLayout(False)
CType(Me.te1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.gb1, System.ComponentModel.ISupportInitialize).EndInit()
Me.gb1.ResumeLayout(False)
CType(Me.te14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.gb4, System.ComponentModel.ISupportInitialize).EndInit()
Me.gb4.ResumeLayout(False)
CType(Me.te31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.gb5, System.ComponentModel.ISupportInitialize).EndInit()
Me.gb5.ResumeLayout(False)
CType(Me.te34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te40.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.gb7, System.ComponentModel.ISupportInitialize).EndInit()
Me.gb7.ResumeLayout(False)
CType(Me.te42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te38.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te37.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te43.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.te46.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

	End Sub
	Private gb As DevExpress.XtraEditors.GroupControl
	Private gb1 As DevExpress.XtraEditors.GroupControl
	Private gb4 As DevExpress.XtraEditors.GroupControl
	Private te5 As DevExpress.XtraEditors.TextEdit
	Private lb6 As DevExpress.XtraEditors.LabelControl
	Private lb4 As DevExpress.XtraEditors.LabelControl
	Private lb5 As DevExpress.XtraEditors.LabelControl
	Private te8 As DevExpress.XtraEditors.TextEdit
	Private te9 As DevExpress.XtraEditors.TextEdit
	Private lb1 As DevExpress.XtraEditors.LabelControl
	Private te1 As DevExpress.XtraEditors.TextEdit
	Private lb2 As DevExpress.XtraEditors.LabelControl
	Private lb3 As DevExpress.XtraEditors.LabelControl
	Private te6 As DevExpress.XtraEditors.TextEdit
	Private te7 As DevExpress.XtraEditors.TextEdit
	Private lb12 As DevExpress.XtraEditors.LabelControl
	Private te16 As DevExpress.XtraEditors.TextEdit
	Private lb10 As DevExpress.XtraEditors.LabelControl
	Private te14 As DevExpress.XtraEditors.TextEdit
	Private lb11 As DevExpress.XtraEditors.LabelControl
	Private te15 As DevExpress.XtraEditors.TextEdit
	Private lb21 As DevExpress.XtraEditors.LabelControl
	Private te31 As DevExpress.XtraEditors.TextEdit
	Private lb22 As DevExpress.XtraEditors.LabelControl
	Private lb23 As DevExpress.XtraEditors.LabelControl
	Private te33 As DevExpress.XtraEditors.TextEdit
	Private te32 As DevExpress.XtraEditors.TextEdit
	Private gb5 As DevExpress.XtraEditors.GroupControl
	Private lb26 As DevExpress.XtraEditors.LabelControl
	Private te34 As DevExpress.XtraEditors.TextEdit
	Private lb27 As DevExpress.XtraEditors.LabelControl
	Private te35 As DevExpress.XtraEditors.TextEdit
	Private lb28 As DevExpress.XtraEditors.LabelControl
	Private lb29 As DevExpress.XtraEditors.LabelControl
	Private te40 As DevExpress.XtraEditors.TextEdit
	Private te36 As DevExpress.XtraEditors.TextEdit
	Private gb7 As DevExpress.XtraEditors.GroupControl
	Private te38 As DevExpress.XtraEditors.TextEdit
	Private lb32 As DevExpress.XtraEditors.LabelControl
	Private te37 As DevExpress.XtraEditors.TextEdit
	Private lb35 As DevExpress.XtraEditors.LabelControl
	Private te43 As DevExpress.XtraEditors.TextEdit
	Private lb36 As DevExpress.XtraEditors.LabelControl
	Private te44 As DevExpress.XtraEditors.TextEdit
	Private lb37 As DevExpress.XtraEditors.LabelControl
	Private te45 As DevExpress.XtraEditors.TextEdit
	Private lb38 As DevExpress.XtraEditors.LabelControl
	Private te46 As DevExpress.XtraEditors.TextEdit
	Private lb39 As DevExpress.XtraEditors.LabelControl
	Private te41 As DevExpress.XtraEditors.TextEdit
	Private lb31 As DevExpress.XtraEditors.LabelControl
	Private te42 As DevExpress.XtraEditors.TextEdit
	Private lb30 As DevExpress.XtraEditors.LabelControl
End Class
