Public Class FactoryTweakTests
    ''' <summary>
    ''' The on-off classes TweakPageFactory creates (ControlFactory.GenBool), page by page
    ''' </summary>
    Private Shared ReadOnly FactoryOnOffClasses As String() = {
        "DontUsePowerOptionsTweak", "ThumbnailsTweak", "PreviewPaneTweak", "ListviewAlphaSelectTweak", "ListviewShadowTweak", "StartShowOverlaysTweak", "TaskGroupsTweak",
        "ForceNoCompl", "FS", "DO", "DEP", "RDE", "SBC", "MinWinTime",
        "CortanaPolicyTweak", "TelemetryPolicyTweak", "LocationPolicyTweak", "EP", "OPMS", "FC", "STA", "PF", "WD", "SWQds",
        "DisablePagingExecutiveTweak", "NtfsLastAccessTweak", "Win95TruncatedExtensionsTweak", "No8dot3NamesTweak",
        "TcpNonSackRttResiliency", "TcpLargeBuffers", "TcpMedBuffers", "TcpSmallBuffers", "TcpCongU", "TcpDelAck", "Nagle",
        "Winsock", "SQN", "OpNgNet",
        "CoreParkingSettingTweak", "FrequencyLimitSettingTweak", "BoostModeSettingTweak",
        "IntranetZoneProtectedModeTweak", "InternetZoneProtectedModeTweak", "UacVirtualizationTweak", "AdminConsentPromptTweak", "UserConsentPromptTweak", "InstallerDetectionTweak", "SecureDesktopPromptTweak", "UIAccessDesktopToggleTweak", "UacExtra",
        "SvcHostSplitThresholdTweak", "AppTelemetryTweak", "LockScreenTipsTweak", "ErrorReportingTweak", "BootOptimizeTweak", "CrashAlertTweak", "DwmServiceTweak", "GameDvrTweak", "VirtualDiskServiceTweak",
        "NoAutoRebootTweak", "CeipTweak", "InventoryCollectorTweak", "HandwritingSharingTweak", "CompatibilityAssistantTweak", "SmartScreenTweak", "OsUpgradeOfferTweak",
        "EnableDcomTweak", "StDbg", "DesktopFloatLayoutTweak", "MapAllLocalTweak", "RestrictProfileSizeTweak", "DiskTimeOutValueTweak", "StickyKeysTweak",
        "FlashPlayerUpdateTweak", "GoogleToolbarInstallStateTweak", "ThirdPartyCookiesTweak",
        "LargeSystemCacheTweak",
        "GameModeTweak", "MouseAccelerationTweak", "SystemResponsivenessTweak", "GamesSchedulingCategoryTweak", "GamesLatencySensitiveTweak", "GamesClockRateTweak", "GamesGpuPriorityTweak", "GamesSfioPriorityTweak", "GamesPriorityTweak",
        "WarFeerNtCoA", "WarFeerAtOoEo", "WarFeerCrtR", "WarFeerVuc", "WarFeerNtOc", "WarFeerNtAt"}

    ''' <summary>
    ''' The SystemTweaks functions whose on-off tweaks TweakPageFactory shows on the Explorer page
    ''' </summary>
    Private Shared ReadOnly SystemTweakFunctions As String() = {
        "ExplorerDetailSaver", "NoCacheThumbPhoto", "FullScreenContMenu_NoHook", "NoBorderPadding", "WinVerEx"}

    ''' <summary>
    ''' Classes whose getter cannot read back what the setter did, by design
    ''' </summary>
    Private Shared ReadOnly Excluded As String() = {
        "StDbg",        ' an action: on and off each delete an HKEY_CLASSES_ROOT key; its getter is always False
        "EP",           ' an action: on and off delete HKEY_CLASSES_ROOT shell keys; its getter is always False
        "WarFeerCrtR",  ' on and off each run a (hidden) command line; its getter checks whether a file exists
        "DEP"}          ' its getter compares the value with a hidden text (StringLookup), blank in this tree, so it cannot read back the DWORD its setter writes

    Public Shared Iterator Function OnOffTweaks() As IEnumerable(Of Object())
        For Each name As String In FactoryOnOffClasses
            If Array.IndexOf(Excluded, name) < 0 Then Yield New Object() {name}
        Next
        For Each name As String In SystemTweakFunctions
            Yield New Object() {"SystemTweaks." & name}
        Next
    End Function

    <Theory>
    <MemberData(NameOf(OnOffTweaks))>
    Public Sub FactoryOnOffTweakReadsBackWhatItWrites(ByVal name As String)
        Dim tweak As Interfaces.IBooleanTweaker
        If name.StartsWith("SystemTweaks.") Then
            Dim factory As Reflection.MethodInfo = GetType(SystemTweaks).GetMethod(name.Substring("SystemTweaks.".Length), Type.EmptyTypes)
            Assert.NotNull(factory)
            tweak = DirectCast(factory.Invoke(Nothing, Nothing), Interfaces.IBooleanTweaker)
        Else
            Dim tweakType As Type = GetType(RegistryHelper).Assembly.GetType(name)
            Assert.NotNull(tweakType)
            Assert.True(tweakType.IsPublic AndAlso Not tweakType.IsAbstract, name & " is public and not abstract")
            Assert.True(GetType(Interfaces.IBooleanTweaker).IsAssignableFrom(tweakType), name & " is an on-off tweak")
            Assert.NotNull(tweakType.GetConstructor(Type.EmptyTypes))
            tweak = DirectCast(Activator.CreateInstance(tweakType), Interfaces.IBooleanTweaker)
        End If
        tweak.Value = True
        Assert.True(tweak.Value, name & " reads on after on")
        tweak.Value = False
        Assert.False(tweak.Value, name & " reads off after off")
        tweak.Value = True
        Assert.True(tweak.Value, name & " reads on again")
    End Sub
End Class
