' Moves the folder behind a selected environment variable to a new place on disk and rewrites that
' variable in the registry. PopulateList fills the shared _listHost list from the BootDir value
' under HKLM Session Manager and from the values under HKCU\Environment, with the columns
' description, path, variable name and hive. The constructor reads the selected row of that list,
' so the row must be selected before the form is created. A move copies the source tree file by
' file, deletes the source only when no copy failed, writes the new path under the variable's
' name, rebuilds the list and notifies the shell. The copy routines share instance fields that
' StartCopy or StartMove set before RunTransfer reads them.
#Region "Imports"

Imports System.IO
Imports Microsoft.Win32
Imports Localizator

#End Region

Public Class TransferForm
    Inherits DialogBase

#Region "Инициализация компонентов"

    ''' <summary>
    ''' Fills the labels from the first selected row of the shared list: column 0 is the
    ''' description, column 1 the current path and column 2 the variable name.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        PictureEdit1.Image = ResourceImages.GetImage("key-add-48.ico")
        ' With no selected row the labels keep their designer text and But_OK keeps its designer
        ' Enabled state.
        If _listHost.FolderList.SelectedItems.Count <> 0 Then
            Lb_SourceValue.Text = _listHost.FolderList.SelectedItems(0).Text
            Lb_SourceArg.Text = _listHost.FolderList.SelectedItems(0).SubItems(1).Text
            ' But_OK is disabled when the variable already holds its default path. For example,
            ' windir set to the root of the system drive gives True from IsDefaultLocation, so the
            ' button is turned off.
            But_OK.Enabled = Not IsDefaultLocation(_listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text)
        End If
        ' Runs last, so the localized captions replace any text the designer set.
        ApplyLocalizedText()
    End Sub

#End Region

#Region "Локализация"

    ''' <summary>
    ''' Each SG.Tr call passes a Russian fallback text and a numeric id. The three descriptions set
    ''' at the end label the radio items in the order REG_SZ, REG_EXPAND_SZ, REG_MULTI_SZ, which is
    ''' the index order WriteVariable relies on.
    ''' </summary>
    Public Sub ApplyLocalizedText()
        Lb_Source.Text = SG.Tr("Исходный каталог:", 1643)
        Lb_Root.Text = SG.Tr("Имя переменной:", 1644)
        Lb_Destination.Text = SG.Tr("Новый целевой каталог:", 1645)
        Rg_KeyValueType.EditValue = SG.Tr("Обычный тип строки", 1646)
        But_OK.Text = SG.Tr("RegEdit", 1608)
        Bt_MoveKeyValue.Text = SG.Tr("Переместить", 1269)
        Bt_Cancel.Text = SG.Tr("Отмена", 1016)
        Me.Text = SG.Tr("Новый параметр реестра", 1651)
        Rg_KeyValueType.Properties.Items(0).Description = SG.Tr("REG_SZ", 1646)
        Rg_KeyValueType.Properties.Items(1).Description = SG.Tr("REG_EXPAND_SZ", 1648)
        Rg_KeyValueType.Properties.Items(2).Description = SG.Tr("REG_MULTI_SZ", 1650)
    End Sub

#End Region

#Region "Отобразить диалоговое окно FolderBrowserDialog"

    ''' <summary>
    ''' Builds the destination from the chosen folder plus the last part of the source path. For
    ''' example, picking E:\Backup with source C:\Users\me\Music gives E:\Backup\Music.
    ''' </summary>
    Private Sub FolderBrowserDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Fd_Destination.ShowNewFolderButton = True
        Fd_Destination.Description = SG.Tr("Выберите каталог назначения для миграции файлов данного профиля:", 1615)
        If Fd_Destination.ShowDialog() = DialogResult.OK Then
            Dim ret As String = Fd_Destination.SelectedPath
            ' The separator is added only when missing, so a drive root such as D:\ does not
            ' become D:\\.
            If Not ret.EndsWith("\") Then
                ret = ret & "\"
            End If
            If Lb_SourceArg.Text <> "" Then
                ' Path.GetFileName returns an empty string when the source ends with a backslash,
                ' and then the destination is just the chosen folder followed by a backslash.
                Tx_Destination.Text = ret & Path.GetFileName(Lb_SourceArg.Text)
            Else
                ' With no source path, the description text of the selected row is used as the
                ' folder name.
                Tx_Destination.Text = ret & _listHost.FolderList.SelectedItems(0).Text
            End If
        End If
    End Sub

#End Region

#Region "Закрыть форму"

    Private Sub But_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

#End Region

#Region "Переместить ключ или строку"

    ''' <summary>
    ''' Runs only after Check_Destination passes. Any exception from the copy, the registry write or
    ''' the list rebuild is logged, and the form closes either way.
    ''' </summary>
    Private Sub Bt_MoveKeyValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Check_Destination() Then
            Cursor = Cursors.WaitCursor
            Try
                ' The radio index only picks the root string passed as Reg_Root. The hive actually
                ' written comes from column 3 of the selected row, and column 2 supplies the
                ' variable name.
                If Rg_KeyValueType.SelectedIndex = 1 Then
                    ExecuteTransfer("HKEY_CURRENT_USER", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text, Tx_Destination.Text)
                ElseIf Rg_KeyValueType.SelectedIndex = 3 Then
                    ExecuteTransfer("HKEY_LOCAL_MACHINE", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text, Tx_Destination.Text)
                Else
                    ExecuteTransfer("HKEY_CLASSES_ROOT", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text, Tx_Destination.Text)
                End If
                ' Lets pending window messages run before the list is cleared and rebuilt from the
                ' registry.
                Application.DoEvents()
                _listHost.FolderList.Items.Clear()
                PopulateList(_listHost.FolderList)
                ShellNotifier.NotifyAssociationChanged()
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
            Me.Close()
        End If
    End Sub

#End Region

#Region "Отобразить содержимое реестра"

    ' Переменные уровня класса
    Private Shared Reg_Value As String ' Локальная переменная, для имени значения в реестре
    ''' <summary>
    ''' Shared, so every instance of the form reads and refreshes the same list.
    ''' </summary>
    Public Shared _listHost As New ItemListHost ' Владелец списка переменных
    ''' <summary>
    ''' Shared scratch fields that PopulateList reuses for each row and for the open registry key.
    ''' </summary>
    Private Shared FirstReg As ListViewItem ' Локальная переменная, для добавления элементов списка
    Private Shared Reg_Key As RegistryKey ' Локальная переменная, указывающая на обрабатываемый раздел реестра

    ''' <summary>
    ''' Appends rows without clearing item_Reg, so callers clear the list first. Each of the two
    ''' blocks has its own Try, so a failure in the first block still lets the HKCU\Environment rows
    ''' load.
    ''' </summary>
    Public Sub PopulateList(ByVal item_Reg As ListView)
        Dim Reg_Prop(3) As String ' Локальный массив для элемента списка
        ' Проверка наличия в системе переменной среды
        Try
            ' Открываем указанный ключ в реестре
            Reg_Key = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\")
            ' Row layout: [0] description, [1] path text, [2] variable name, [3] hive name. Other
            ' methods index SubItems by this order.
            Reg_Prop(0) = GetValueDescription("HKEY_LOCAL_MACHINE")
            ' If OpenSubKey returns Nothing, this call throws. The exception is logged and the
            ' BootDir row is skipped.
            Reg_Prop(1) = Convert.ToString(Reg_Key.GetValue("BootDir")) ' Извлекаем значение
            Reg_Prop(2) = "BootDir"
            Reg_Prop(3) = "HKEY_LOCAL_MACHINE"
            FirstReg = New ListViewItem(Reg_Prop) ' Дополняем элемент списка
            ' Maroon marks a name listed in Check_Value that is at its default path. Navy marks a
            ' path other than the default. Black is left for names at their default path that are
            ' not in that list.
            If Check_Value(Reg_Prop(2), Reg_Prop(1)) Then
                FirstReg.ForeColor = Color.Maroon
            ElseIf Not IsDefaultLocation(Reg_Prop(2), Reg_Prop(1)) Then
                FirstReg.ForeColor = Color.Navy
            Else
                FirstReg.ForeColor = Color.Black
            End If
            item_Reg.Items.Add(FirstReg)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try

        ' Проверка наличия в пользовательских переменных
        Try
            ' Открываем указанный ключ в реестре
            Reg_Key = Registry.CurrentUser.OpenSubKey("Environment")
            ' The loop variable is the shared field Reg_Value, so it keeps the last name read
            ' after the loop ends. An exception on one value stops the remaining rows.
            For Each Reg_Value In Reg_Key.GetValueNames() ' Извлекаем значение
                Reg_Prop(0) = GetValueDescription(Reg_Value)
                Reg_Prop(1) = Convert.ToString(Reg_Key.GetValue(Reg_Value))
                Reg_Prop(2) = Reg_Value
                Reg_Prop(3) = "HKEY_CURRENT_USER"
                FirstReg = New ListViewItem(Reg_Prop) ' Дополняем элемент списка
                If Check_Value(Reg_Prop(2), Reg_Prop(1)) Then
                    FirstReg.ForeColor = Color.Maroon
                ElseIf Not IsDefaultLocation(Reg_Prop(2), Reg_Prop(1)) Then
                    FirstReg.ForeColor = Color.Navy
                Else
                    FirstReg.ForeColor = Color.Black
                End If
                item_Reg.Items.Add(FirstReg)
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

#End Region

#Region "Перемещение переменных"

    ''' <summary>
    ''' Copies or moves the folder first and writes the registry value afterwards. The write sits
    ''' outside the Try, so it happens even when the copy failed, and its exceptions go to the
    ''' caller.
    ''' </summary>
    Public Sub ExecuteTransfer(ByVal Reg_Root As String, ByVal Reg_Key As String, ByVal Reg_Value As String, ByVal Reg_Sector As String, ByVal Reg_Destination As String)
        Try
            ' Nothing is copied unless both paths are non-empty. Every call in
            ' Bt_MoveKeyValue_Click passes a non-empty root, so those calls take the move branch.
            If Reg_Sector <> "" AndAlso Reg_Destination <> "" Then
                If Reg_Root <> "" Then
                    StartMove(Reg_Sector, Reg_Destination, True)
                Else
                    StartCopy(Reg_Sector, Reg_Destination, True)
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
        ' Reg_Key holds the hive name from column 3. Any other text skips the registry write.
        If Reg_Key = "HKEY_CURRENT_USER" Then
            WriteVariable(Registry.CurrentUser.CreateSubKey("Environment"), Reg_Value, Reg_Destination)
        ElseIf Reg_Key = "HKEY_LOCAL_MACHINE" Then
            WriteVariable(Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\"), Reg_Value, Reg_Destination)
        End If
    End Sub

#End Region

#Region "Проверка заполнения полей формы"

    ''' <summary>
    ''' Returns False after showing a message, and stops at the first failed check.
    ''' </summary>
    Private Function Check_Destination() As Boolean
        If Tx_Destination.Text = "" Then
            MessageBox.Show(SG.Tr("", 1616), SG.Tr("", 1002), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Tx_Destination.Focus()
            Return False
        End If
        ' Three characters or fewer covers bare drive roots. For example, "D:\" has length 3 and
        ' is rejected.
        If Tx_Destination.Text.Length <= 3 Then
            MessageBox.Show(SG.Tr("", 1617), SG.Tr("", 1002), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Tx_Destination.Focus()
            Return False
        End If
        If Lb_SourceArg.Text <> "" Then
            ' Compares only the first character of each path, taken as the drive letter, without
            ' regard to case. For example, d:\new against D:\Old counts as the same drive and asks
            ' the user; answering No cancels.
            Dim Destination_Drive As Char = Tx_Destination.Text(0)
            Dim Source_Drive As Char = Lb_SourceArg.Text(0)
            If Destination_Drive.ToString().ToLower() = Source_Drive.ToString().ToLower() AndAlso MessageBox.Show(SG.Tr("", 1618), SG.Tr("", 1035), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Return False
            End If
            ' The same path, compared without regard to case, is refused outright, because the
            ' move would copy a folder onto itself.
            If Tx_Destination.Text.ToLower() = Lb_SourceArg.Text.ToLower() Then
                MessageBox.Show(SG.Tr("", 1619), SG.Tr("", 1002), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Tx_Destination.Focus()
                Return False
            End If
        End If
        Return True
    End Function

#End Region

#Region "Описание переменных"

    ''' <summary>
    ''' Lowercases the name before matching it. A name that no case matches comes back in its
    ''' lowercased form, and that text fills column 0 of the list.
    ''' </summary>
    Public Function GetValueDescription(ByVal Reg_Value As String) As String
        Reg_Value = Reg_Value.ToLower() ' Приводим все символы строки к нижнему регистру
        Select Case Reg_Value
            Case ""
                Return SG.Tr("", 1620)
            Case ""
                Return SG.Tr("", 1621)
            Case ""
                Return SG.Tr("", 1622)
            Case ""
                Return SG.Tr("", 1623)
            Case ""
                Return SG.Tr("", 1153)
            Case ""
                Return SG.Tr("", 1624)
            Case ""
                Return SG.Tr("", 1625)
            Case ""
                Return SG.Tr("", 1626)
            Case ""
                Return SG.Tr("", 1627)
            Case ""
                Return SG.Tr("", 1628)
            Case ""
                Return SG.Tr("", 1629)
            Case ""
                Return SG.Tr("", 1630)
            Case ""
                Return SG.Tr("", 1631)
            Case ""
                Return SG.Tr("", 1632)
            Case ""
                Return SG.Tr("", 1633)
            Case ""
                Return SG.Tr("", 1634)
            Case ""
                Return SG.Tr("", 1635)
            Case ""
                Return SG.Tr("", 1636)
            Case ""
                Return SG.Tr("", 1637)
            Case ""
                Return SG.Tr("", 1137)
            Case ""
                Return SG.Tr("", 1638)
            Case ""
                Return SG.Tr("", 1639)
            Case ""
                Return SG.Tr("", 2579)
        End Select
        Return Reg_Value
    End Function

    ''' <summary>
    ''' Returns True only when the lowercased name equals an entry in Values and IsDefaultLocation
    ''' also returns True for that name and path.
    ''' </summary>
    Private Function Check_Value(ByVal Reg_Value As String, ByVal Reg_Path As String) As Boolean
        Reg_Value = Reg_Value.ToLower() ' Приводим все символы строки к нижнему регистру
        Dim Values As String() = {"", "", "", "", "", ""}
        For Each Value As String In Values
            If Reg_Value = Value AndAlso IsDefaultLocation(Reg_Value, Reg_Path) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds the expected default path for a known name and compares it with Reg_Path without
    ''' regard to case. A name that no case matches leaves Reg_Sector_In empty, and the function
    ''' returns False.
    ''' </summary>
    Public Function IsDefaultLocation(ByVal Reg_Value As String, ByVal Reg_Path As String) As Boolean
        Dim Reg_Sector_In As String = "" ' Временная переменная для пути по умолчанию
        Dim userProfile As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) ' Определяем путь к профилю текущего пользователя
        Reg_Value = Reg_Value.ToLower() ' Приводим все символы строки к нижнему регистру
        ' Определяем путь по умолчанию
        Select Case Reg_Value
            Case "allusersprofile"
                Reg_Sector_In = userProfile + "\"
            Case "appdata"
                Reg_Sector_In = userProfile + "\"
            Case "commonprogramfiles"
                Reg_Sector_In = userProfile + "\"
            Case "commonprogramfiles(x86)"
                Reg_Sector_In = userProfile + "\"
            Case "folderid_AdminTools"
                Reg_Sector_In = userProfile + "\"
            Case "folderid_Fonts"
                Reg_Sector_In = userProfile + "\"
            Case "folderid_InternetCache"
                Reg_Sector_In = userProfile + "\"
            Case "folderid_ProgramFiles"
                ' GetPathRoot returns only the drive root. For example, with the system directory
                ' at C:\Windows\System32 this gives "C:\", so a match needs Reg_Path to be exactly
                ' "C:\".
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "folderid_ProgramFilesX64"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "folderid_ProgramFilesX86"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "folderid_Windows"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "folder_downloads"
                Reg_Sector_In = userProfile + "\"
            Case "local appdata"
                Reg_Sector_In = userProfile + "\"
            Case "my music"
                Reg_Sector_In = userProfile + "\"
            Case "my pictures"
                Reg_Sector_In = userProfile + "\"
            Case "my video"
                Reg_Sector_In = userProfile + "\"
            Case "personal"
                Reg_Sector_In = userProfile + "\"
            Case "programdata"
                Reg_Sector_In = userProfile + "\"
            Case "programfiles"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "programfiles(x86)"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "systemroot"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
            Case "userprofile"
                ' The parent of C:\Windows\System32 is C:\Windows, so the expected path is
                ' "C:\Windows\" with a trailing separator, and a value without that separator does
                ' not match.
                Reg_Sector_In = System.IO.Directory.GetParent(Environment.SystemDirectory).FullName + "\"
            Case "windir"
                Reg_Sector_In = Path.GetPathRoot(Environment.SystemDirectory)
        End Select

        ' Сравниваем текущее значение с путём по умолчанию
        If Reg_Sector_In <> "" Then
            Try
                ' The comparison is an exact string match after lowercasing, so "C:\Users\me" and
                ' "C:\Users\me\" are treated as different paths.
                If Reg_Path.ToLower() = Reg_Sector_In.ToLower() Then
                    Return True
                End If
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        End If
        Return False
    End Function

#End Region

#Region "Переместить полный каталог в другое место на диске"

#Region "Глобальные  переменные"
    ''' <summary>
    ''' State for one transfer. StartCopy and StartMove set the folders and Show_Progress, and
    ''' RunTransfer and the copy helpers read them.
    ''' </summary>
    Private Progress As String ' Текст сообщения выполнения
    Private Show_Progress As Boolean ' Переменная, отображающая прогресс выполнения процеса
    Private Total As Long ' Общее количество файлов в целевом каталоге источника
    Private _destinationFolder As String ' Целевой каталог
    Private _sourceFolder As String ' Исходный каталог
    ''' <summary>
    ''' Set to True by any failed file copy or folder step. StartMove checks it before deleting the
    ''' source.
    ''' </summary>
    Private Copy_Failed As Boolean ' Не все файлы скопированы: исходный каталог не удаляется
#End Region

#Region "Копирование и перемещение каталога"

    ''' <summary>
    ''' Copies the source tree into the destination and leaves the source in place.
    ''' </summary>
    Public Sub StartCopy(ByVal source As String, ByVal destination As String, ByVal ShowProgress As Boolean)
        _sourceFolder = source ' Определяем исходный каталог
        _destinationFolder = destination ' Определяем целевой каталог
        Show_Progress = ShowProgress ' Определяем, отображать ли процесс выполнения
        Progress = "Перемещение" ' Определяем текст сообщения выполнения
        RunTransfer()
    End Sub

    ''' <summary>
    ''' Deletes the source recursively only when Copy_Failed is False after RunTransfer. An error
    ''' during the delete is caught and ignored.
    ''' </summary>
    Public Sub StartMove(ByVal source As String, ByVal destination As String, ByVal ShowProgress As Boolean)
        _sourceFolder = source ' Определяем исходный каталог
        _destinationFolder = destination ' Определяем целевой каталог
        Show_Progress = ShowProgress ' Определяем, отображать ли процесс выполнения
        Progress = "Копирование" ' Определяем текст сообщения выполнения
        RunTransfer()
        Try
            If Not Copy_Failed Then System.IO.Directory.Delete(_sourceFolder, True)
        Catch
        End Try

    End Sub

#End Region

#Region "Процедуры подсчета файлов и папок в указанных директориях"

    ''' <summary>
    ''' Resets Copy_Failed, creates the destination if needed, then copies the top-level files
    ''' before walking the subfolders. An exception at this level marks the whole transfer as
    ''' failed.
    ''' </summary>
    Private Sub RunTransfer()
        Copy_Failed = False
        Try
            If Not Directory.Exists(_destinationFolder) Then Directory.CreateDirectory(_destinationFolder)
            Application.DoEvents()
            CopyFiles(_sourceFolder, _destinationFolder)
            CopySubfolders(_sourceFolder)
        Catch ex As Exception
            Copy_Failed = True
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the files in the source tree into Total. Errors are logged per folder, so one
    ''' unreadable subfolder does not stop the count of the rest.
    ''' </summary>
    Private Sub StartDelete()
        Try
            Count_Files_Del(_sourceFolder)
            CountSubfolderFiles(_sourceFolder)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub CountSubfolderFiles(ByVal folder As String)
        ' Для всех папок в текущей директории
        For Each Dir_Info_Del As String In Directory.GetDirectories(folder)
            Try
                Count_Files_Del(Dir_Info_Del)
                CountSubfolderFiles(Dir_Info_Del) ' Рекурсивный вызов функции с обработкой текущего каталога
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Adds to Total instead of assigning it, so the count builds up across calls.
    ''' </summary>
    Private Sub Count_Files_Del(ByVal source As String)
        Total += Directory.GetFiles(source).Length
    End Sub

#End Region

#Region "Перемещение файлов в другую директорию"

    ''' <summary>
    ''' Recurses on source paths and rebuilds each target path from _sourceFolder. This needs
    ''' _sourceFolder without a trailing separator, because the +1 in the path calculation skips the
    ''' separator that GetDirectories inserts.
    ''' </summary>
    Private Sub CopySubfolders(ByVal folder As String)
        ' Для всех папок в текущей директории
        For Each Dir_Info As String In Directory.GetDirectories(folder)
            ' Создаём соответствующую папку в каталоге назначения
            Dim ShadowDir As String = _destinationFolder + "\" + Dir_Info.Remove(0, _sourceFolder.Length + 1)
            ' With _sourceFolder C:\Src and Dir_Info C:\Src\A\B, Remove(0, 7) leaves A\B, giving
            ' D:\Dst\A\B. The directory is created outside the Try, so a failure here passes up to
            ' RunTransfer.
            Directory.CreateDirectory(ShadowDir)
            Try
                CopyFiles(Dir_Info, ShadowDir)
                CopySubfolders(Dir_Info) ' Рекурсивный вызов функции с обработкой текущего каталога
            Catch ex As Exception
                Copy_Failed = True
                ErrorLogger.LogToEventLog(ex)
            End Try
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Copies only the files directly in source. A failed file is logged and flagged in
    ''' Copy_Failed, and the loop goes on to the next file.
    ''' </summary>
    Private Sub CopyFiles(ByVal source As String, ByVal destination As String)
        For Each Dir_Info_Files As String In Directory.GetFiles(source)
            Try
                ' The final True overwrites a file of the same name in the destination.
                File.Copy(Dir_Info_Files, destination + "\" + Path.GetFileName(Dir_Info_Files), True)
            Catch ex As Exception
                Copy_Failed = True
                ErrorLogger.LogToEventLog(ex)
            End Try
            Application.DoEvents()
        Next
    End Sub

#End Region

#End Region

#Region "Восстановление переменной"

    ''' <summary>
    ''' Requires a source path, then proceeds on any answer except No. It moves the folder back to a
    ''' fixed location through SaveRegistryEntry, then refreshes the list and closes the form.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Lb_SourceArg.Text = "" Then
            MessageBox.Show(SG.Tr("Не выбрана переменная", 1640), SG.Tr("Ошибка", 1002), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show(SG.Tr("Уверены, что хотите удалить переменную '", 1641) + Lb_SourceValue.Text + SG.Tr("'?", 1642), SG.Tr("Удаление переменной", 1035), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
            Try
                ' As in Bt_MoveKeyValue_Click, the index only picks Reg_Root. The hive and the
                ' variable name come from columns 3 and 2 of the selected row.
                If Rg_KeyValueType.SelectedIndex = 2 Then
                    SaveRegistryEntry("HKEY_CURRENT_USER", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text)
                ElseIf Rg_KeyValueType.SelectedIndex = 1 Then
                    SaveRegistryEntry("HKEY_LOCAL_MACHINE", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text)
                Else
                    SaveRegistryEntry("HKEY_CURRENT_USER", _listHost.FolderList.SelectedItems(0).SubItems(3).Text, _listHost.FolderList.SelectedItems(0).SubItems(2).Text, Lb_SourceArg.Text)
                End If
                _listHost.FolderList.Items.Clear()
                PopulateList(_listHost.FolderList)
                ShellNotifier.NotifyAssociationChanged()
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
            Me.Close()
        End If
    End Sub

#End Region

#Region "Переименовать/переместить переменную окружения в реестре"

    ''' <summary>
    ''' Picks a target folder from the variable name and hive, moves or copies Reg_Sector there,
    ''' then writes that target as the variable's value. The variable name is written in its
    ''' lowercased form.
    ''' </summary>
    Public Sub SaveRegistryEntry(ByVal Reg_Root As String, ByVal Reg_Key As String, ByVal Reg_Value As String, ByVal Reg_Sector As String)
        Dim KeyValue As String = "" ' Временная переменная для записываемого значения
        Dim Reg_Sector_Out As String = "" ' Временная переменная для целевого каталога
        Dim userProfile As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) ' Определяем путь к профилю текущего пользователя
        Reg_Value = Reg_Value.ToLower() ' Приводим все символы строки к нижнему регистру
        ' Определяем пути для перемещения
        If Reg_Key = "HKEY_CURRENT_USER" Then
            ' Each case builds a folder under the user profile. For example, "appdata" gives
            ' <profile>\AppData\Roaming. A name that no case matches leaves Reg_Sector_Out empty.
            Select Case Reg_Value
                Case "allusersprofile"
                    KeyValue = "allusersprofile"
                    Reg_Sector_Out = userProfile + "\Programdata"
                Case "appdata"
                    KeyValue = "appdata"
                    Reg_Sector_Out = userProfile + "\AppData\Roaming"
                Case "commonprogramfiles"
                    KeyValue = "commonprogramfiles"
                    Reg_Sector_Out = userProfile + "\Program"
                Case "commonprogramfiles(x86)"
                    KeyValue = "commonprogramfiles(x86)"
                    Reg_Sector_Out = userProfile + "\Program (x86)"
                Case "folderid_AdminTools"
                    KeyValue = "tools"
                    Reg_Sector_Out = userProfile + "\Application Data\Меню Пуск\Programs\Utilities"
                Case "folderid_Fonts"
                    KeyValue = "fonts"
                    Reg_Sector_Out = userProfile + "\System Data\Шрифты"
                Case "folderid_InternetCache"
                    KeyValue = "cache"
                    Reg_Sector_Out = userProfile + "\AppData\Local\Microsoft\Windows\Temporary Internet Files"
                Case "folderid_ProgramFiles"
                    KeyValue = "programfiles"
                    Reg_Sector_Out = userProfile + "\Programs"
                Case "folderid_ProgramFilesX64"
                    KeyValue = "increasedx64"
                    Reg_Sector_Out = userProfile + "\Programx64"
                Case "folderid_ProgramFilesX86"
                    KeyValue = "programfilesx86"
                    Reg_Sector_Out = userProfile + "\Programs (x86)"
                Case "folderid_Windows"
                    KeyValue = "windows"
                    Reg_Sector_Out = userProfile + "\Windows"
                Case "folder_downloads"
                    KeyValue = "downloads"
                    Reg_Sector_Out = userProfile + "\Downloads"
                Case "local appdata"
                    KeyValue = "localappdata"
                    Reg_Sector_Out = userProfile + "\AppData\Local"
                Case "my music"
                    KeyValue = "music"
                    Reg_Sector_Out = userProfile + "\My Documents\My Music"
                Case "my pictures"
                    KeyValue = "pictures"
                    Reg_Sector_Out = userProfile + "\My Documents\My Pictures"
                Case "my video"
                    KeyValue = "video"
                    Reg_Sector_Out = userProfile + "\My Documents\My Video"
                Case "personal"
                    KeyValue = "personal"
                    Reg_Sector_Out = userProfile + "\My Documents"
                Case "programdata"
                    KeyValue = "programdata"
                    Reg_Sector_Out = userProfile + "\Programdata"
                Case "programfiles"
                    KeyValue = "programfiles"
                    Reg_Sector_Out = userProfile + "\Programs"
                Case "programfiles(x86)"
                    KeyValue = "programfiles(x86)"
                    Reg_Sector_Out = userProfile + "\Programs (x86)"
                Case "systemroot"
                    KeyValue = "systemroot"
                    Reg_Sector_Out = userProfile + "\Windows"
                Case "windir"
                    KeyValue = "windir"
                    Reg_Sector_Out = userProfile + "\Windows"
            End Select
        ElseIf Reg_Key = "HKEY_LOCAL_MACHINE" Then
            KeyValue = "BootDir"
            ' With the system directory at C:\Windows\System32, this gives C:\Windows plus
            ' "\Windows", that is C:\Windows\Windows.
            Reg_Sector_Out = Directory.GetParent(Environment.SystemDirectory).FullName + "\Windows"
        End If
        ' A non-empty Reg_Root chooses a move, otherwise a copy. With an empty target no files are
        ' touched.
        If Reg_Root <> "" AndAlso Reg_Sector <> "" AndAlso Reg_Sector_Out <> "" Then
            StartMove(Reg_Sector, Reg_Sector_Out, True)
        ElseIf Reg_Sector <> "" AndAlso Reg_Sector_Out <> "" Then
            StartCopy(Reg_Sector, Reg_Sector_Out, True)
        End If
        ' Runs even when nothing was moved, so a name with no target is written with an empty
        ' value.
        If Reg_Key = "HKEY_CURRENT_USER" Then
            WriteVariable(Registry.CurrentUser.CreateSubKey("Environment"), Reg_Value, Reg_Sector_Out)
        ElseIf Reg_Key = "HKEY_LOCAL_MACHINE" Then
            WriteVariable(Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\"), Reg_Value, Reg_Sector_Out)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Writes the variable as the value type chosen in Rg_KeyValueType (REG_SZ, REG_EXPAND_SZ, REG_MULTI_SZ)
    ''' </summary>
    Private Sub WriteVariable(ByVal key As RegistryKey, ByVal name As String, ByVal value As String)
        ' Index 1 and no selection (-1) both fall into Case Else and write REG_EXPAND_SZ. Index 2
        ' stores the path as a one-element string array.
        Select Case Rg_KeyValueType.SelectedIndex
            Case 0
                key.SetValue(name, value, RegistryValueKind.String)
            Case 2
                key.SetValue(name, New String() {value}, RegistryValueKind.MultiString)
            Case Else
                key.SetValue(name, value, RegistryValueKind.ExpandString)
        End Select
    End Sub

End Class
