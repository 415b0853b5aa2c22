' Builds the tweaker's six ribbon pages and reports progress to the splash form after each one.
' Each page is a ToolRibbonPage made of ToolEntry items, and each entry wraps a StackPanel of
' controls. Those controls are either whole panels created directly, or ConfigEntry groups of
' controls that ControlFactory generates from tweak objects. Every visible string goes through
' Localizator.SG.Tr together with a numeric argument. LicenseManager.Validate runs before any page
' is built and may run again partway through. The order of the returned array is the order of the
' pages.
Imports Interfaces

Module TweakPageFactory
    ''' <summary>
    ''' The splash form must not be Nothing, because its Progress is set on the first line and would
    ''' throw a NullReferenceException. Progress only rises, taking the values 20, 40, 60, 80, 90,
    ''' 95, 97 and 100, so the bar moves forward once per finished page.
    ''' </summary>
    Function BuildPages(splash As SplashForm) As ToolRibbonPage()
        splash.Progress = 20
        ' Validation runs before any tweak object or panel is constructed. A failure here
        ' therefore happens before any page-building work.
        LicenseManager.Validate(False)
        O_o.Happend()

        ' The power page has one entry, the ActivPlan panel. The ToolEntry arguments used
        ' throughout this function run as follows: the content, a key string, the localized title,
        ' a localized secondary text, and a Boolean flag.
        Dim powerPage As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabPowerManagement, 1084), {
             New ToolEntry(New StackPanel({New ActivPlan()}), NStrings.Tweaker.PowerPlans, Localizator.SG.Tr(NStrings.Tweaker.PowerPlansDescription, 1085), Localizator.SG.Tr(Uac.Tweaker.PowerPlansTp, 1086), False)
        })
        splash.Progress = 40

        ' The cooling page has six entries. The AMDCool, AMDLesHlt and ENCPresets entries use a
        ' ToolEntry overload that takes the control's Type as a second argument. The other three
        ' entries omit it, so all later arguments shift one place to the left.
        Dim coolingPage As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabCooling, 1081), {
                New ToolEntry(New StackPanel({New CoolingMethod()}), Uac.CoolingMethod, Localizator.SG.Tr(Uac.Tweaker.CoolingMethodTp, 1087), Localizator.SG.Tr(Uac.Tweaker.ActivePlanTp, 1088), False),
                New ToolEntry(New StackPanel({New ENC()}), Uac.EnergySaving, Localizator.SG.Tr(Uac.Tweaker.EnergySavingTp, 1099), Localizator.SG.Tr(Uac.Tweaker.ActivePlanTp, 1089), False),
                New ToolEntry(New StackPanel({New AMDCool()}), GetType(AMDCool), Uac.AmdCooling, Localizator.SG.Tr(Uac.Tweaker.AmdCoolingTp, 1090), Localizator.SG.Tr(Uac.Tweaker.ActivePlanTp, 1091), False),
                New ToolEntry(New StackPanel({New AMDLesHlt()}), GetType(AMDLesHlt), Uac.Tweaker.LessHalting, Localizator.SG.Tr(Uac.Tweaker.LessHaltingTp, 1092), Localizator.SG.Tr(Uac.Tweaker.ActivePlanTp, 1093), True),
                New ToolEntry(New StackPanel({New AMDDatSby()}), Uac.Tweaker.DataStandby, Localizator.SG.Tr(Uac.Tweaker.DataStandbyTp, 1094), Localizator.SG.Tr(Uac.Tweaker.ActivePlanTp, 1095), False),
                New ToolEntry(New StackPanel({New ENCPresets()}), GetType(ENCPresets), Uac.Tweaker.EnergyPresets, Localizator.SG.Tr(Uac.Tweaker.EnergyPresetsTp, 1096), Localizator.SG.Tr(Uac.Tweaker.EnergyPresetsDescription, 1097), True)
            })
        ' The second license validation sits between the cooling and optimization pages. It runs
        ' only when ProductInfo.EnumValidate is True; otherwise this step only changes the
        ' progress value.
        splash.Progress = 60
        If ProductInfo.EnumValidate Then
            LicenseManager.Validate(False)
        End If
        splash.Progress = 80


        ' The optimization page has three entries: performance, advanced tweaks and security.
        ' Within them, GenBool builds controls for on/off tweaks and GenByCustomWidth builds
        ' controls for value settings at a given width. Each ConfigEntry array is a group of such
        ' controls under a localized heading.
        Dim optimizationPage As New ToolRibbonPage(Localizator.SG.Tr(NStrings.Tweaker.TabOptimization, 2550), {
                New ToolEntry(New StackPanel({
                                 New ConfigEntry(Localizator.SG.Tr(NStrings.Tweaker.GraphicsAndWindows, 1098), {
                                              ControlFactory.GenBool(New DontUsePowerOptionsTweak()), ControlFactory.GenBool(New ThumbnailsTweak()), ControlFactory.GenBool(New PreviewPaneTweak()),
                                              ControlFactory.GenBool(New ListviewAlphaSelectTweak()), ControlFactory.GenBool(New ListviewShadowTweak()), ControlFactory.GenBool(New StartShowOverlaysTweak()),
                                              ControlFactory.GenBool(New TaskGroupsTweak()), ControlFactory.GenByCustomWidth(New ForegroundFlashCountSetting(), 150)
                    }),
                                 New ConfigEntry(Localizator.SG.Tr(Uac.TabImage, 1099), {
                                              ControlFactory.GenBool(New ForceNoCompl()), ControlFactory.GenBool(New FS()), ControlFactory.GenBool(New [DO]()),
                                              ControlFactory.GenBool(New DEP()), ControlFactory.GenBool(New RDE()), ControlFactory.GenBool(New SBC()),
                                              ControlFactory.GenBool(New MinWinTime())
                    }),
                                 New ConfigEntry(155, Localizator.SG.Tr(Uac.Timeouts, 1100), {
                                              ControlFactory.GenByCustomWidth(New HungAppTimeoutSetting(), 155), ControlFactory.GenByCustomWidth(New AutoChkTimeoutSetting(), 155),
                                              ControlFactory.GenByCustomWidth(New BFTimeOut(), 155), ControlFactory.GenByCustomWidth(New BFResetCount(), 155)
                            })
                                 }),
                                "", Localizator.SG.Tr(Uac.Performance, 1101), Localizator.SG.Tr(Uac.PerformanceTp, 1102), True),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Windows, 1103), {
                                                              ControlFactory.GenBool(New CortanaPolicyTweak()), ControlFactory.GenBool(New TelemetryPolicyTweak()), ControlFactory.GenBool(New LocationPolicyTweak()),
                                                              ControlFactory.GenBool(New EP()), ControlFactory.GenBool(New OPMS()), ControlFactory.GenBool(New FC()),
                                                              ControlFactory.GenBool(New STA()), ControlFactory.GenBool(New PF()), ControlFactory.GenBool(New WD()),
                                                              ControlFactory.GenBool(New SWQds())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.TabSystem, 1104), {
                                     ControlFactory.GenBool(New DisablePagingExecutiveTweak()), ControlFactory.GenBool(New NtfsLastAccessTweak()), ControlFactory.GenBool(New Win95TruncatedExtensionsTweak()),
                                     ControlFactory.GenBool(New No8dot3NamesTweak())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.Network, 1105), {
                                     ControlFactory.GenBool(New TcpNonSackRttResiliency()), ControlFactory.GenBool(New TcpLargeBuffers()),
                                     ControlFactory.GenBool(New TcpMedBuffers()), ControlFactory.GenBool(New TcpSmallBuffers()),
                                     ControlFactory.GenBool(New TcpCongU()), ControlFactory.GenBool(New TcpDelAck()), ControlFactory.GenBool(New Nagle()),
                                     ControlFactory.GenBool(New Winsock()), ControlFactory.GenBool(New SQN()), ControlFactory.GenBool(New OpNgNet())
                            }),
                       New ConfigEntry(Localizator.SG.Tr(NStrings.Tweaker.Processor, 1106), {
                                    ControlFactory.GenBool(New CoreParkingSettingTweak()), ControlFactory.GenBool(New FrequencyLimitSettingTweak()),
                                    ControlFactory.GenBool(New BoostModeSettingTweak())
                            })
                   }),
                                Uac.AdvancedTweaks, Localizator.SG.Tr(Uac.AdvancedSettings, 1107), Localizator.SG.Tr("", 1108), True),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.UserAccountControl, 1109), {
                                                              ControlFactory.GenBool(New IntranetZoneProtectedModeTweak()), ControlFactory.GenBool(New InternetZoneProtectedModeTweak()), ControlFactory.GenBool(New UacVirtualizationTweak()),
                                                              ControlFactory.GenBool(New AdminConsentPromptTweak()), ControlFactory.GenBool(New UserConsentPromptTweak()), ControlFactory.GenBool(New InstallerDetectionTweak()),
                                                              ControlFactory.GenBool(New SecureDesktopPromptTweak()), ControlFactory.GenBool(New UIAccessDesktopToggleTweak()), ControlFactory.GenBool(New UacExtra())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.StopAppInfo, 1110), {
                                     ControlFactory.GenBool(New SvcHostSplitThresholdTweak()), ControlFactory.GenBool(New AppTelemetryTweak()), ControlFactory.GenBool(New LockScreenTipsTweak()),
                                     ControlFactory.GenBool(New ErrorReportingTweak()), ControlFactory.GenBool(New BootOptimizeTweak()), ControlFactory.GenBool(New CrashAlertTweak()),
                                     ControlFactory.GenBool(New DwmServiceTweak()), ControlFactory.GenBool(New GameDvrTweak()), ControlFactory.GenBool(New VirtualDiskServiceTweak()),
                                     ControlFactory.GenBool(New NoAutoRebootTweak()), ControlFactory.GenBool(New CeipTweak()), ControlFactory.GenBool(New InventoryCollectorTweak()),
                                     ControlFactory.GenBool(New HandwritingSharingTweak()), ControlFactory.GenBool(New CompatibilityAssistantTweak()), ControlFactory.GenBool(New SmartScreenTweak()),
                                     ControlFactory.GenBool(New OsUpgradeOfferTweak())
                            })
                        }),
                         "", Localizator.SG.Tr(Uac.Security,
                              1111), Localizator.SG.Tr(Uac.SecurityTp,
                                      1112), True)
        })
        ' At this point, 90 percent means the three largest pages are finished. Only the explorer,
        ' programs and games pages remain.
        splash.Progress = 90

        ' The explorer page takes its Boolean tweaks from SystemTweaks factory calls rather than
        ' from New instances. It also uses a ConfigEntry overload that takes a single control
        ' instead of an array. The first two entries pass an empty string as their secondary text.
        Dim explorerPage As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabExplorer, 1113), {
                New ToolEntry(New StackPanel({New ShortcutsPage()}), Uac.Tweaker.ExplorerIcons, Localizator.SG.Tr(Uac.Tweaker.ExplorerIconsTp, 1125), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.General, 1126), ControlFactory.GenBool(SystemTweaks.ExplorerDetailSaver())), New ConfigEntry(Localizator.SG.Tr(Uac.Other, 1127), ControlFactory.GenBool(SystemTweaks.NoCacheThumbPhoto()))}), Uac.AeroPeek, Localizator.SG.Tr(Uac.AeroPeekTp, 1128), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.FastContextMenu, 1129), ControlFactory.GenBool(SystemTweaks.FullScreenContMenu_NoHook())),
                                            New ConfigEntry(Localizator.SG.Tr(Uac.Other, 1109), ControlFactory.GenBool(SystemTweaks.NoBorderPadding())),
                                            New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.WinVerEx, 1107), ControlFactory.GenBool(SystemTweaks.WinVerEx()))
                                            }), Uac.ContextMenuTweaks, Localizator.SG.Tr(Uac.Tweaker.ContextMenuTweaksTp, 1130), "", True),
                New ToolEntry(New StackPanel({New ItemListHost()}), Uac.NewFolder, Localizator.SG.Tr(Uac.NewFolderTp, 1131), Localizator.SG.Tr(Uac.Tweaker.FolderTweaks, 1132), True)
            })
        ' Reached after the explorer page is built; the programs and games pages are still to
        ' come.
        splash.Progress = 95


        ' The programs page uses GenSelect for choice-based tweaks (Binary, Binary64 and PrChck)
        ' instead of GenBool. The Binary and Binary64 groups each hold exactly one control.
        Dim programsPage As New ToolRibbonPage(Localizator.SG.Tr(Uac.Tweaker.TabPrograms, 1133), {
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.Binaries, 1134), {ControlFactory.GenSelect(New Binary())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.Binaries64, 1135), {ControlFactory.GenSelect(New Binary64())})}), Uac.Tweaker.Binaries, Localizator.SG.Tr(Uac.Tweaker.BinariesTp, 1136), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.ProgramSettings, 1137), {ControlFactory.GenBool(New EnableDcomTweak()), ControlFactory.GenBool(New StDbg()), ControlFactory.GenBool(New DesktopFloatLayoutTweak()), ControlFactory.GenBool(New MapAllLocalTweak()), ControlFactory.GenBool(New RestrictProfileSizeTweak()), ControlFactory.GenBool(New DiskTimeOutValueTweak())}),
                                                 New ConfigEntry(Localizator.SG.Tr("", 1138), {ControlFactory.GenBool(New StickyKeysTweak()), ControlFactory.GenByCustomWidth(New MenuShowDelaySetting(), 200), ControlFactory.GenByCustomWidth(New UserWaitToKillAppTimeoutSetting(), 200), ControlFactory.GenByCustomWidth(New MachineWaitToKillAppTimeoutSetting(), 200)})}), "", Localizator.SG.Tr(Uac.Tweaker.ProgramSettings, 1139), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.ProgramSettings, 1140), 2, {ControlFactory.GenBool(New FlashPlayerUpdateTweak()), ControlFactory.GenBool(New GoogleToolbarInstallStateTweak()), ControlFactory.GenBool(New ThirdPartyCookiesTweak())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.NotResponding, 1141), {ControlFactory.GenSelect(New PrChck())})}), Uac.Tweaker.Processes, Localizator.SG.Tr(Uac.Tweaker.ProcessesTp, 1142), "", False),
                New ToolEntry(New StackPanel({New TweakPage(), New ConfigEntry("", New TweakInfoPanel(New AppInfo(Application.ProductName, Application.CompanyName, Application.ProductVersion)))}), Uac.Performance, Localizator.SG.Tr(Uac.Tweaker.Tw3D, 1099), "", True)
            })
        ' Only the games page remains after this point.
        splash.Progress = 97


        ' The games page's first group passes Uac.General straight to ConfigEntry without going
        ' through Tr. It also places a Noblink instance directly beside a ControlFactory-generated
        ' control, so a group can mix ready-made controls with generated ones.
        Dim gamesPage As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabGames, 1145), {
                New ToolEntry(New StackPanel({New ConfigEntry(Uac.General, {New Noblink(),
                                                                                        ControlFactory.GenBool(New LargeSystemCacheTweak())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.GameTweaks, 1154), {ControlFactory.GenBool(New GameModeTweak()), ControlFactory.GenBool(New MouseAccelerationTweak()), ControlFactory.GenBool(New SystemResponsivenessTweak()), ControlFactory.GenBool(New GamesSchedulingCategoryTweak()), ControlFactory.GenBool(New GamesLatencySensitiveTweak()), ControlFactory.GenBool(New GamesClockRateTweak()), ControlFactory.GenBool(New GamesGpuPriorityTweak()), ControlFactory.GenBool(New GamesSfioPriorityTweak()), ControlFactory.GenBool(New GamesPriorityTweak())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.MoreGameTweaks, 1155), {ControlFactory.GenBool(New WarFeerNtCoA()),
                                         ControlFactory.GenBool(New WarFeerAtOoEo()), ControlFactory.GenBool(New WarFeerCrtR()), ControlFactory.GenBool(New _
                        WarFeerVuc()), ControlFactory.GenBool(New WarFeerNtOc()), ControlFactory.GenBool(New WarFeerNtAt())})}),
                        "Pr", Uac.Tweaker.GamePerformance, "", False),
                New ToolEntry(New StackPanel({New SettingsPanel()}), Uac.Tweaker.ProgramsAndCleaning, Localizator.SG.Tr(Uac.Tweaker.ProgramsAndCleaningTp, 1169), Localizator.SG.Tr(Uac.Tweaker.ProcessesTp, 1170), True),
                New ToolEntry(New StackPanel({New StartupEntriesForm(), New ServicesView(), New OptionsPanel()}), Uac.Menagerie, Localizator.SG.Tr(Uac.Tweaker.Menagerie, 2551), "", True)
            })
        ' Progress reaches 100 only after every page object exists, and before the array is
        ' returned to the caller.
        splash.Progress = 100

        ' The array always has six elements, in this fixed order: power, cooling, optimization,
        ' explorer, programs and games. Callers that index into it depend on this order.
        Return {
            powerPage, coolingPage, optimizationPage, explorerPage, programsPage, gamesPage
        }
    End Function
End Module
