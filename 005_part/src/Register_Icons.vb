' Each tweak class exposes one per-user registry flag as a named on/off setting: Name and
' Description come from localized strings, and the IsEnabled getter and setter both point the
' inherited _RegistryRoot at the current user before handing the value name to Flags. The two
' launcher classes implement IProgramsLauncher instead. One asks for confirmation, lets the user
' pick an executable and runs it. The other makes a late-bound call to create a restore point and
' records the time of success in the program's settings.
Option Strict On
Option Explicit On


Imports Microsoft.Win32
Imports Interfaces
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing

Public Class DontUsePowerOptionsTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return _
             Localizator.SG.Tr("", 2261)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr("", 2262)
        End Get
    End Property

    ''' <summary>
    ''' The root is reassigned on every get and set rather than once, so each access targets the
    ''' current-user hive whatever the inherited field held before.
    ''' </summary>
    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            ' The getter passes the value name with "1", and the setter passes the name, an empty
            ' string and the Boolean; the tweaks below follow the same pattern except
            ' ThumbnailsTweak.
            Return Flags.GetValue("DontUsePowerOptions", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("DontUsePowerOptions", "", value)
        End Set
    End Property
End Class

Public Class ThumbnailsTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return _
             Localizator.SG.Tr("", 2263)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the negation of value, and the getter passes "0" where the other tweaks
    ''' pass "1", so this property reports the inverse of the IconsOnly flag, matching what the
    ''' setter writes.
    ''' </summary>
    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("IconsOnly", "0")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("IconsOnly", "", Not value)
        End Set
    End Property
End Class

<VistaOnly()> _
Public Class PreviewPaneTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr("", 2264)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("ShowRTPreviewPane", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("ShowRTPreviewPane", "", value)
        End Set
    End Property
End Class

Public Class ListviewAlphaSelectTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr("", 2055)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("ListviewAlphaSelect", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("ListviewAlphaSelect", "", value)
        End Set
    End Property
End Class

Public Class ListviewShadowTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr("", 2265)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("ListviewShadow", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("ListviewShadow", "", value)
        End Set
    End Property
End Class

Public Class StartShowOverlaysTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr("", 2266)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("Start_ShowOverlays", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("Start_ShowOverlays", "", value)
        End Set
    End Property
End Class

Public Class TaskGroupsTweak
    Inherits RegistryTweakBase
    Implements IBooleanTweaker

    Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr("", 2267)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            _RegistryRoot = Registry.CurrentUser
            Return Flags.GetValue("Start_TaskGroups_Enable", "1")
        End Get
        Set(ByVal value As Boolean)
            _RegistryRoot = Registry.CurrentUser
            Flags.SetValue("Start_TaskGroups_Enable", "", value)
        End Set
    End Property
End Class

''' <summary>
''' Confirms with the user, opens a file dialog in the given directory filtered for the named
''' executable, then runs the chosen file and waits for it.
''' </summary>
Public Class ExecutableFileLauncher
    Implements IProgramsLauncher

    Private _directory As String
    Private _fileName As String

    ''' <summary>
    ''' directory seeds the dialog's starting folder, and fileName is inserted into the localized
    ''' filter format string.
    ''' </summary>
    Public Sub New(ByVal directory As String, ByVal fileName As String)
        _directory = directory
        _fileName = fileName
    End Sub

    Public ReadOnly Property Name() As String Implements IProgramsLauncher.Name
        Get
            Return Localizator.SG.Tr("", 2246)
        End Get
    End Property

    Public Sub Launch() Implements IProgramsLauncher.Launch
        Try
            ' Any answer other than Yes ends the launch quietly, before the dialog is shown.
            If MessageBoxHelper.ShowQuestion("") <> DialogResult.Yes Then
                Return
            End If
            Dim dialog As New OpenFileDialog()
            dialog.CheckFileExists = True
            dialog.Filter = String.Format(Localizator.SG.Tr("", 2247), _fileName)
            dialog.InitialDirectory = _directory
            If dialog.ShowDialog() = DialogResult.OK Then
                Dim selectedFile As String = dialog.FileName
                ' Existence is checked again after the dialog because the file can disappear
                ' between selection and launch; the resulting exception is rewrapped by the Catch
                ' below.
                If Not File.Exists(selectedFile) Then
                    Throw New Exception(String.Format(Localizator.SG.Tr("", 2248), selectedFile))
                End If
                ' Shell is called with Wait set to True, so Launch blocks until the started
                ' program exits.
                Shell("" & selectedFile & "", AppWinStyle.NormalFocus, True)
            End If
        Catch ex As Exception
            ' Every failure, including the missing-file case, is rethrown as a plain Exception
            ' whose message is the localized prefix followed by the original message, so callers
            ' only ever see this one exception type.
            Throw New Exception(Localizator.SG.Tr("", 2249) & ex.Message)
        End Try
    End Sub

    Public ReadOnly Property Description() As String Implements IProgramsLauncher.Description
        Get
            Return Localizator.SG.Tr("", 2250)
        End Get
    End Property
End Class

''' <summary>
''' Creates a restore point through a late-bound object, fails with a localized
''' ApplicationException, and stores the current time in the program's settings on success.
''' </summary>
<WaitFormUser("Creating system restore point...")> _
Public Class RestorePointCreator
    Implements IProgramsLauncher

    Public Const LastRestorePointValueName As String = "LastRestorePoint"
    ''' <summary>
    ''' Passed as part of the restore call's first argument; fixed at construction.
    ''' </summary>
    Private ReadOnly _restorePointName As String

    Public Sub New(ByVal restorePointName As String)
        _restorePointName = restorePointName
    End Sub

    Public ReadOnly Property Name() As String Implements IProgramsLauncher.Name
        Get
            Return Localizator.SG.Tr("", 2269)
        End Get
    End Property

    Public Sub Launch() Implements IProgramsLauncher.Launch
        Dim result As String
        Try
            Dim restoreService As Object = GetObject("")
            ' CallByName reads a property by name on the late-bound object, passing the combined
            ' name and the numbers 0 and 100 as arguments; the result is converted to a string for
            ' the check below.
            result = CStr(CallByName(restoreService, "", CallType.Get, "" & _restorePointName, 0, 100))
        Catch
            ' Any error from creating or calling the object is replaced by the same localized
            ' message, so callers can't tell a binding failure from a rejected call.
            Throw New ApplicationException(Localizator.SG.Tr("", 2271))
        End Try
        ' A result that differs from the expected literal raises the identical error, so the
        ' timestamp below is written only after a call that passes this check.
        If result <> "" Then
            Throw New ApplicationException(Localizator.SG.Tr("", 2271))
        End If
        ' DateTime.Now is local time, and it is written only when both the call and the result
        ' check succeed.
        RegistrySettings.Write(Of DateTime)("", DateTime.Now)
    End Sub

    Public ReadOnly Property Description() As String Implements IProgramsLauncher.Description
        Get
            Return ""
        End Get
    End Property
End Class
