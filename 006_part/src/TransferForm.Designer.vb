Partial Class TransferForm
    Inherits DialogBase

    ''' <summary>
    ''' Требуется переменная конструктора.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Освободить все используемые ресурсы.
    ''' </summary>
    ''' <param name="disposing">"true", если управляемый ресурс следует удалить; в противном случае — "false".</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Код конструктора форм"

    ''' <summary>
    ''' Обязательный метод для поддержки конструктора - не изменяйте
    ''' содержимое данного метода при помощи редактора кода.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Lb_SourceValue = New System.Windows.Forms.Label
        Me.Lb_SourceArg = New System.Windows.Forms.Label
        Me.Lb_Source = New System.Windows.Forms.Label
        Me.Lb_Root = New System.Windows.Forms.Label
        Me.Lb_Destination = New System.Windows.Forms.Label
        Me.Tx_Destination = New DevExpress.XtraEditors.ButtonEdit
        Me.Fd_Destination = New System.Windows.Forms.FolderBrowserDialog
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Rg_KeyValueType = New DevExpress.XtraEditors.RadioGroup
        Me.But_OK = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.Bt_MoveKeyValue = New DevExpress.XtraEditors.SimpleButton
        Me.Bt_Cancel = New DevExpress.XtraEditors.SimpleButton
        Me.ContentPanel.SuspendLayout()
        CType(Me.Tx_Destination.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rg_KeyValueType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.Bt_Cancel)
        Me.ContentPanel.Controls.Add(Me.Bt_MoveKeyValue)
        Me.ContentPanel.Controls.Add(Me.PictureEdit1)
        Me.ContentPanel.Controls.Add(Me.But_OK)
        Me.ContentPanel.Controls.Add(Me.Rg_KeyValueType)
        Me.ContentPanel.Controls.Add(Me.Tx_Destination)
        Me.ContentPanel.Controls.Add(Me.Lb_Destination)
        Me.ContentPanel.Controls.Add(Me.Lb_Root)
        Me.ContentPanel.Controls.Add(Me.Lb_Source)
        Me.ContentPanel.Controls.Add(Me.Lb_SourceArg)
        Me.ContentPanel.Controls.Add(Me.Lb_SourceValue)
        Me.ContentPanel.Size = New System.Drawing.Size(518, 280)
        '
        'Lb_SourceValue
        '
        Me.Lb_SourceValue.AutoSize = True
        Me.Lb_SourceValue.Location = New System.Drawing.Point(125, 41)
        Me.Lb_SourceValue.Name = "Lb_SourceValue"
        Me.Lb_SourceValue.Size = New System.Drawing.Size(0, 13)
        Me.Lb_SourceValue.TabIndex = 0
        '
        'Lb_SourceArg
        '
        Me.Lb_SourceArg.AutoSize = True
        Me.Lb_SourceArg.Location = New System.Drawing.Point(125, 67)
        Me.Lb_SourceArg.Name = "Lb_SourceArg"
        Me.Lb_SourceArg.Size = New System.Drawing.Size(0, 13)
        Me.Lb_SourceArg.TabIndex = 1
        '
        'Lb_Source
        '
        Me.Lb_Source.AutoSize = True
        Me.Lb_Source.Location = New System.Drawing.Point(27, 41)
        Me.Lb_Source.Name = "Lb_Source"
        Me.Lb_Source.Size = New System.Drawing.Size(73, 13)
        Me.Lb_Source.TabIndex = 2
        Me.Lb_Source.Text = Localizator.SG.Tr("Исходный каталог:", 1643)
        '
        'Lb_Root
        '
        Me.Lb_Root.AutoSize = True
        Me.Lb_Root.Location = New System.Drawing.Point(27, 67)
        Me.Lb_Root.Name = "Lb_Root"
        Me.Lb_Root.Size = New System.Drawing.Size(92, 13)
        Me.Lb_Root.TabIndex = 3
        Me.Lb_Root.Text = Localizator.SG.Tr("Имя переменной:", 1644)
        '
        'Lb_Destination
        '
        Me.Lb_Destination.AutoSize = True
        Me.Lb_Destination.Location = New System.Drawing.Point(27, 102)
        Me.Lb_Destination.Name = "Lb_Destination"
        Me.Lb_Destination.Size = New System.Drawing.Size(121, 13)
        Me.Lb_Destination.TabIndex = 4
        Me.Lb_Destination.Text = Localizator.SG.Tr("Новый целевой каталог:", 1645)
        '
        'Tx_Destination
        '
        Me.Tx_Destination.Location = New System.Drawing.Point(154, 99)
        Me.Tx_Destination.Name = "Tx_Destination"
        Me.Tx_Destination.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.Tx_Destination.Properties.Appearance.Options.UseForeColor = True
        Me.Tx_Destination.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Tx_Destination.Size = New System.Drawing.Size(352, 20)
        Me.Tx_Destination.TabIndex = 6
        AddHandler Me.Tx_Destination.Click, AddressOf Me.FolderBrowserDialog_Click
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Blue"
        '
        'Rg_KeyValueType
        '
        Me.Rg_KeyValueType.EditValue = Localizator.SG.Tr("Обычный тип строки", 1646)
        Me.Rg_KeyValueType.Location = New System.Drawing.Point(154, 125)
        Me.Rg_KeyValueType.Name = "Rg_KeyValueType"
        Me.Rg_KeyValueType.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.Rg_KeyValueType.Properties.Appearance.Options.UseForeColor = True
        Me.Rg_KeyValueType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Localizator.SG.Tr("Обычный тип строки", 1646), Localizator.SG.Tr("REG_SZ", 1647)), New DevExpress.XtraEditors.Controls.RadioGroupItem(Localizator.SG.Tr("Расширяемая строка", 1648), Localizator.SG.Tr("REG_EXPAND_SZ", 1649)), New DevExpress.XtraEditors.Controls.RadioGroupItem(Localizator.SG.Tr("Многострочное значение", 1650), Localizator.SG.Tr("REG_MULTI_SZ", 1650))})
        Me.Rg_KeyValueType.Size = New System.Drawing.Size(352, 96)
        Me.Rg_KeyValueType.TabIndex = 7
        '
        'But_OK
        '
        Me.But_OK.Location = New System.Drawing.Point(154, 239)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(112, 28)
        Me.But_OK.TabIndex = 8
        Me.But_OK.Text = Localizator.SG.Tr("RegEdit", 1608)
        AddHandler Me.But_OK.Click, AddressOf Me.ButtonDelete_Click
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(30, 125)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(108, 96)
        Me.PictureEdit1.TabIndex = 9
        '
        'Bt_MoveKeyValue
        '
        Me.Bt_MoveKeyValue.Location = New System.Drawing.Point(276, 239)
        Me.Bt_MoveKeyValue.Name = "Bt_MoveKeyValue"
        Me.Bt_MoveKeyValue.Size = New System.Drawing.Size(112, 28)
        Me.Bt_MoveKeyValue.TabIndex = 10
        Me.Bt_MoveKeyValue.Text = Localizator.SG.Tr("Переместить", 1269)
        AddHandler Me.Bt_MoveKeyValue.Click, AddressOf Me.Bt_MoveKeyValue_Click
        '
        'Bt_Cancel
        '
        Me.Bt_Cancel.Location = New System.Drawing.Point(394, 239)
        Me.Bt_Cancel.Name = "Bt_Cancel"
        Me.Bt_Cancel.Size = New System.Drawing.Size(112, 28)
        Me.Bt_Cancel.TabIndex = 11
        Me.Bt_Cancel.Text = Localizator.SG.Tr("Отмена", 1016)
        AddHandler Me.Bt_Cancel.Click, AddressOf Me.But_Cancel_Click
        '
        'TransferForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 280)
        Me.Name = "Key_View"
        Me.Text = Localizator.SG.Tr("Новый параметр реестра", 1651)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        CType(Me.Tx_Destination.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rg_KeyValueType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private Lb_SourceValue As System.Windows.Forms.Label
    Private Lb_Root As System.Windows.Forms.Label
    Private Lb_Source As System.Windows.Forms.Label
    Private Lb_SourceArg As System.Windows.Forms.Label
    Private Lb_Destination As System.Windows.Forms.Label
    Private Tx_Destination As DevExpress.XtraEditors.ButtonEdit
    Private Fd_Destination As System.Windows.Forms.FolderBrowserDialog
    Private DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Private Rg_KeyValueType As DevExpress.XtraEditors.RadioGroup
    Private Bt_Cancel As DevExpress.XtraEditors.SimpleButton
    Private Bt_MoveKeyValue As DevExpress.XtraEditors.SimpleButton
    Private PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Private But_OK As DevExpress.XtraEditors.SimpleButton
#End Region

End Class
