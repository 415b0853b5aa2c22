Imports Interfaces
Imports INT

Module TweakPageFactory
    Function BuildPages(pr As SplashForm) As ToolRibbonPage()
        pr.Progress = 20
        LicenseManager.Validate(False)
        O_o.Happend()

        Dim pmA As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabPoweManagement, 1084), {
             New ToolEntry(New StackPanel({New ActivPlan()}), NStrings.Tweaker.Tx0, Localizator.SG.Tr(NStrings.Tweaker.PowerMGT, 1085), Localizator.SG.Tr(Uac.Tweaker.Tx0Tp, 1086), False)
        })
        pr.Progress = 40

        Dim couder As New ToolRibbonPage(Localizator.SG.Tr(Localizator.SG.Tr(Uac.TabCooling, 1081), 1081), {
                New ToolEntry(New StackPanel({New CoolingMethod()}), Uac.CV0, Localizator.SG.Tr(Uac.Tweaker.CV0Tp, 1087), Localizator.SG.Tr(Uac.Tweaker.CV2Tp, 1088), False),
                New ToolEntry(New StackPanel({New ENC()}), Uac.CV1, Localizator.SG.Tr(Localizator.SG.Tr(Uac.Tweaker.CV1Tp, 1099), 1099), Localizator.SG.Tr(Uac.Tweaker.CV2Tp, 1089), False),
                New ToolEntry(New StackPanel({New AMDCool()}), GetType(AMDCool), Uac.TweaksCoolCool, Localizator.SG.Tr(Uac.Tweaker.TweaksCoolCoolToolTip, 1090), Localizator.SG.Tr(Uac.Tweaker.CV2Tp, 1091), False),
                New ToolEntry(New StackPanel({New AMDLesHlt()}), GetType(AMDLesHlt), Uac.Tweaker.Legs, Localizator.SG.Tr(Uac.Tweaker.LegsTp, 1092), Localizator.SG.Tr(Uac.Tweaker.CV2Tp, 1093), True),
                New ToolEntry(New StackPanel({New AMDDatSby()}), Uac.Tweaker.DatSby, Localizator.SG.Tr(Uac.Tweaker.DatSbyTp, 1094), Localizator.SG.Tr(Uac.Tweaker.CV2Tp, 1095), False),
                New ToolEntry(New StackPanel({New ENCPresets()}), GetType(ENCPresets), Uac.Tweaker.ENCp, Localizator.SG.Tr(Uac.Tweaker.ENCpTp, 1096), Localizator.SG.Tr(Uac.Tweaker.ENCpTpDesc, 1097), True)
            })
        pr.Progress = 60
        If ProductInfo.EnumValidate Then
            LicenseManager.Validate(False)
        End If
        pr.Progress = 80


        Dim optimize As New ToolRibbonPage(Localizator.SG.Tr(NStrings.Tweaker.TabOptimization, 2550), {
                New ToolEntry(New StackPanel({
                                 New ConfigEntry(Localizator.SG.Tr(NStrings.Tweaker.OfthTyp, 1098), {
                                              ControlFactory.GenBool(New DWM_Light()), ControlFactory.GenBool(New GdiEnh()), ControlFactory.GenBool(New UGE()),
                                              ControlFactory.GenBool(New UpWinF()), ControlFactory.GenBool(New UGEA()), ControlFactory.GenBool(New UPCNetP()),
                                              ControlFactory.GenBool(New UPIM()), ControlFactory.GenNirWid(New FW(), 150)
                    }),
                                 New ConfigEntry(Localizator.SG.Tr(Localizator.SG.Tr(Uac.TabImage, 1099), 1099), {
                                              ControlFactory.GenBool(New ForceNoCompl()), ControlFactory.GenBool(New FS()), ControlFactory.GenBool(New [DO]()),
                                              ControlFactory.GenBool(New DEP()), ControlFactory.GenBool(New RDE()), ControlFactory.GenBool(New SBC()),
                                              ControlFactory.GenBool(New MinWinTime())
                    }),
                                 New ConfigEntry(155, Localizator.SG.Tr(Uac.T41, 1100), {
                                              ControlFactory.GenByCustomWidth(New UPTT(), 155), ControlFactory.GenByCustomWidth(New DVF(), 155),
                                              ControlFactory.GenByCustomWidth(New BFTimeOut(), 155), ControlFactory.GenByCustomWidth(New BFResetCount(), 155)
                            })
                                 }),
                                "", Localizator.SG.Tr(Uac.T3, 1101), Localizator.SG.Tr(Uac.T11, 1102), True),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.T21, 1103), {
                                                              ControlFactory.GenBool(New OST()), ControlFactory.GenBool(New EMTL()), ControlFactory.GenBool(New RSTCR()),
                                                              ControlFactory.GenBool(New EP()), ControlFactory.GenBool(New OPMS()), ControlFactory.GenBool(New FC()),
                                                              ControlFactory.GenBool(New STA()), ControlFactory.GenBool(New PF()), ControlFactory.GenBool(New WD()),
                                                              ControlFactory.GenBool(New SWQds())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.TabSystem, 1104), {
                                     ControlFactory.GenBool(New PagFNE()), ControlFactory.GenBool(New NTFS30()), ControlFactory.GenBool(New _8DTN()),
                                     ControlFactory.GenBool(New _8dot3())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.NetWork, 1105), {
                                     ControlFactory.GenBool(New TcpNonSackRttResiliency()), ControlFactory.GenBool(New TcpLargeBuffers()),
                                     ControlFactory.GenBool(New TcpMedBuffers()), ControlFactory.GenBool(New TcpSmallBuffers()),
                                     ControlFactory.GenBool(New TcpCongU()), ControlFactory.GenBool(New TcpDelAck()), ControlFactory.GenBool(New Nagle()),
                                     ControlFactory.GenBool(New Winsock()), ControlFactory.GenBool(New SQN()), ControlFactory.GenBool(New OpNgNet())
                            }),
                       New ConfigEntry(Localizator.SG.Tr(Localizator.SG.Tr(NStrings.Tweaker.ProjectP, 1106), 1106), {
                                    ControlFactory.GenBool(New ProjectorP()), ControlFactory.GenBool(New ProjectorLimit()),
                                    ControlFactory.GenBool(New Turbo3())
                            })
                   }),
                                Uac.AdvansetTweaks, Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Uac.Advanset, 1107), 1107), 1107), Localizator.SG.Tr("", 1108), True),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Localizator.SG.Tr(Uac.Uactl, 1109), 1109), {
                                                              ControlFactory.GenBool(New IE2()), ControlFactory.GenBool(New IE1()), ControlFactory.GenBool(New OODVT()),
                                                              ControlFactory.GenBool(New OODAU()), ControlFactory.GenBool(New OODNU()), ControlFactory.GenBool(New OODIO()),
                                                              ControlFactory.GenBool(New CasclOSS()), ControlFactory.GenBool(New Transud()), ControlFactory.GenBool(New UacExtra())
                            }),
                        New ConfigEntry(Localizator.SG.Tr(Uac.StopAppInfo, 1110), {
                                     ControlFactory.GenBool(New SvcHostSPLTRST()), ControlFactory.GenBool(New AppCRTDCTT()), ControlFactory.GenBool(New LockScrBull()),
                                     ControlFactory.GenBool(New FaultRprtDtlt()), ControlFactory.GenBool(New DFRGST()), ControlFactory.GenBool(New MailCrshAT()),
                                     ControlFactory.GenBool(New DWMSRVM()), ControlFactory.GenBool(New ORCAST()), ControlFactory.GenBool(New VDSM()),
                                     ControlFactory.GenBool(New AOUNBOA()), ControlFactory.GenBool(New CECSSM()), ControlFactory.GenBool(New ProtThirPartSoftDetAPI()),
                                     ControlFactory.GenBool(New TPCDPM()), ControlFactory.GenBool(New OCTADIPAFOL()), ControlFactory.GenBool(New DisSmartB()),
                                     ControlFactory.GenBool(New DisOfrUpd())
                            })
                        }),
                         "", Localizator.SG.Tr(Uac.Security,
                              1111), Localizator.SG.Tr(Uac.SecurityTT,
                                      1112), True)
        })
        pr.Progress = 90

        Dim exp As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabExplorer, 1113), {
                New ToolEntry(New StackPanel({New ShortcutsPage()}), Uac.Tweaker.ExpjanL, Localizator.SG.Tr(Uac.Tweaker.ExpjanLtp, 1125), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.CV2, 1126), ControlFactory.GenBool(SystemTweaks.ExplorerDetailSaver())), New ConfigEntry(Localizator.SG.Tr(Uac.CV3, 1127), ControlFactory.GenBool(SystemTweaks.NoCacheThumbPhoto()))}), Uac.AeroPeek, Localizator.SG.Tr(Uac.AeroPeekTp, 1128), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.SmFasTMneu, 1129), ControlFactory.GenBool(SystemTweaks.FullScreenContMenu_NoHook())),
                                            New ConfigEntry(Localizator.SG.Tr(Uac.CV3, 1109), ControlFactory.GenBool(SystemTweaks.AdblanWidth())),
                                            New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.WinVerEx, 1107), ControlFactory.GenBool(SystemTweaks.WinVerEx()))
                                            }), Uac.ContMenuTw, Localizator.SG.Tr(Uac.Tweaker.ContMenuTwTp, 1130), "", True),
                New ToolEntry(New StackPanel({New ItemListHost()}), Uac.NewFolder, Localizator.SG.Tr(Uac.NewFolderTp, 1131), Localizator.SG.Tr(Uac.Tweaker.ConBLctlTw, 1132), True)
            })
        pr.Progress = 95


        Dim program As New ToolRibbonPage(Localizator.SG.Tr(Uac.Tweaker.TabProgrm, 1133), {
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.Binary, 1134), {ControlFactory.GenSelct(New Binary())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.Binary64, 1135), {ControlFactory.GenSelct(New Binary64())})}), Uac.Tweaker.Binary, Localizator.SG.Tr(Uac.Tweaker.BinaryTP, 1136), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.prg, 1137), {ControlFactory.GenBool(New PmDebug()), ControlFactory.GenBool(New StDbg()), ControlFactory.GenBool(New StPrGrp()), ControlFactory.GenBool(New DsblNprf()), ControlFactory.GenBool(New ProgramOption1()), ControlFactory.GenBool(New ProgramOption2())}),
                                                 New ConfigEntry(Localizator.SG.Tr("", 1138), {ControlFactory.GenBool(New ProgramSwitch()), ControlFactory.GenByCustomWidth(New ProgramInterval1(), 200), ControlFactory.GenByCustomWidth(New ProgramInterval2(), 200), ControlFactory.GenByCustomWidth(New ProgramInterval3(), 200)})}), "", Localizator.SG.Tr(Uac.Tweaker.prg, 1139), "", False),
                New ToolEntry(New StackPanel({New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.prg, 1140), 2, {ControlFactory.GenBool(New PrOptimize()), ControlFactory.GenBool(New PrOptimize2()), ControlFactory.GenBool(New PrOptimize3())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.Tweaker.PrChckSure, 1141), {ControlFactory.GenSelct(New PrChck())})}), Uac.Tweaker.Pr, Localizator.SG.Tr(Uac.Tweaker.prTp, 1142), "", False),
                New ToolEntry(New StackPanel({New TweakPage(), New ConfigEntry("", New TweakInfoPanel(New AppInfo(Application.ProductName, Application.CompanyName, Application.ProductVersion)))}), Uac.T3, Localizator.SG.Tr(Localizator.SG.Tr(Uac.Tweaker.Tw3D, 1099), 1099), "", True)
            })
        pr.Progress = 97


        Dim warfe As New ToolRibbonPage(Localizator.SG.Tr(Uac.TabWar, 1145), {
                New ToolEntry(New StackPanel({New ConfigEntry(Uac.CV2, {New Noblink(),
                                                                                        ControlFactory.GenBool(New DisCache())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Localizator.SG.Tr(Uac.T, 1154), 1154), {ControlFactory.GenBool(New WarFeer()), ControlFactory.GenBool(New WarFeerM()), ControlFactory.GenBool(New WarFeerSm()), ControlFactory.GenBool(New WarFeerS()), ControlFactory.GenBool(New WarFeerCockLP()), ControlFactory.GenBool(New WarFeerCockra()), ControlFactory.GenBool(New WarFeerCockrac()), ControlFactory.GenBool(New WarFeerCockrat()), ControlFactory.GenBool(New WarFeerCockPr())}),
                                                 New ConfigEntry(Localizator.SG.Tr(Uac.T2, 1155), {ControlFactory.GenBool(New WarFeerNtCoA()),
                                         ControlFactory.GenBool(New WarFeerAtOoEo()), ControlFactory.GenBool(New WarFeerCrtR()), ControlFactory.GenBool(New _
                        WarFeerVuc()), ControlFactory.GenBool(New WarFeerNtOc()), ControlFactory.GenBool(New WarFeerNtAt())})}),
                        "Pr", Uac.Tweaker.WarFeerTr, "", False),
                New ToolEntry(New StackPanel({New SettingsPanel()}), Uac.Tweaker.Jast, Localizator.SG.Tr(Uac.Tweaker.JastTp, 1169), Localizator.SG.Tr(Uac.Tweaker.prTp, 1170), True),
                New ToolEntry(New StackPanel({New StartupEntriesForm(), New ServicesView(), New OptionsPanel()}), Uac.Menagerie, Localizator.SG.Tr(Uac.Tweaker.Menagerie, 2551), "", True)
            })
        pr.Progress = 100

        Return {
            pmA, couder, optimize, exp, program, warfe
        }
    End Function
End Module
