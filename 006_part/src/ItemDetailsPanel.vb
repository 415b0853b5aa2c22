Public Class ItemDetailsPanel
	Inherits BaseUserControl

	Public Sub New(ByVal info As EntryCatalog)
		Me.InitializeComponent()

		[ReadOnly] = True

		LoadRecord(info)

		Me.ReloadLocale()
	End Sub

	''' <summary>
	'''   Reloads locale.
	''' </summary>
	Private Sub ReloadLocale()
		HeaderLabel.Text = Localizator.SG.Tr("@사용자 정보", 1412)

		Me.gb.Text = Localizator.SG.Tr("@정보", 1412)
		Me.lb1.Text = Localizator.SG.Tr("@계정", 1413)
		Me.lb2.Text = Localizator.SG.Tr("@호스트명", 1414)
		Me.lb3.Text = Localizator.SG.Tr("@사용자명", 1415)
		Me.lb4.Text = Localizator.SG.Tr("@ip주소", 1416)
		Me.lb5.Text = Localizator.SG.Tr("@mac주소", 1417)
		Me.lb6.Text = Localizator.SG.Tr("@컴퓨터명", 1326)

		Me.gb1.Text = Localizator.SG.Tr("@윈도우", 1418)
		Me.lb10.Text = Localizator.SG.Tr("@시스템디렉토리", 1419)
		Me.lb11.Text = Localizator.SG.Tr("@윈도우 디렉토리", 1420)
		Me.lb12.Text = Localizator.SG.Tr("@윈도우 제품명", 1421)

		Me.gb4.Text = Localizator.SG.Tr("@프로세서", 1422)
		Me.lb21.Text = Localizator.SG.Tr("@코어수", 1423)
		Me.lb22.Text = Localizator.SG.Tr("@로지컬 프로세서수", 1424)
		Me.lb23.Text = Localizator.SG.Tr("@프로세서명", 1301)

		Me.gb5.Text = Localizator.SG.Tr("@네트워크", 1382)
		Me.lb26.Text = Localizator.SG.Tr("@라벨", 1425)
		Me.lb27.Text = Localizator.SG.Tr("@파일시스템", 1303)
		Me.lb28.Text = Localizator.SG.Tr("@용량", 1426)
		Me.lb29.Text = Localizator.SG.Tr("@시리얼 넘버", 1301)

		Me.gb7.Text = Localizator.SG.Tr("@디스크", 1427)
		Me.lb30.Text = Localizator.SG.Tr("@AT 파일명", 1428)
		Me.lb31.Text = Localizator.SG.Tr("@파일 시스템", 1429)

		Me.lb32.Text = Localizator.SG.Tr("@디스플레이", 1430)
		Me.lb35.Text = Localizator.SG.Tr("@해상도", 1431)
		Me.lb36.Text = Localizator.SG.Tr("@새로고침", 1432)
		Me.lb37.Text = Localizator.SG.Tr("@어댑터", 1433)
		Me.lb38.Text = Localizator.SG.Tr("@최고 주파수", 1434)
		Me.lb39.Text = Localizator.SG.Tr("@최소 주파수", 1435)

		pageTitle = Localizator.SG.Tr("@비디오", 1412)
	End Sub

	''' <summary>
	'''   Updates information.
	''' </summary>
	''' <param name="info">info.</param>
	Public Sub LoadRecord(ByVal info As EntryCatalog)
		Try
			If Parent Is Nothing OrElse Parent.Parent Is Nothing Then
				Return
			End If

			' Update controls based on specified info.
			te5.Text = info.UserInfo.MachineName
			te9.Text = info.UserInfo.MachineIP
			te8.Text = info.UserInfo.MachineMac
			te7.Text = String.Format("{0}/{1}", info.UserInfo.HostName, info.UserInfo.HostDomain)
			te6.Text = info.UserInfo.UserName
			te1.Text = String.Format("{0} {1}", info.UserInfo.AccountDomain, info.UserInfo.AccountName)
			te16.Text = info.UserInfo.WindowsProduct
			te15.Text = info.UserInfo.WindowsDir
			te14.Text = info.UserInfo.SystemDir

			te35.Text = info.VideoInfo.ProcessorName
			te34.Text = info.VideoInfo.CoreCount.ToString()
			te36.Text = String.Format("", info.VideoInfo.ProcessorsCount)
			te40.Enabled = False
			lb28.Enabled = False
			te46.Text = String.Format("", info.VideoInfo.ProcessorsSpeed)
			te45.Enabled = False
			lb38.Enabled = False
			te44.Text = String.Format(Localizator.SG.Tr("", 1411), info.VideoInfo.AdapterLabel)
			te43.Text = String.Format(Localizator.SG.Tr("", 1411), info.VideoInfo.CurrentRefresh)
			te37.Text = String.Format(Localizator.SG.Tr("", 1411), info.VideoInfo.CurrentResolution)
			te38.Text = String.Format(Localizator.SG.Tr("", 1411), info.VideoInfo.FileSystem)
			te41.Enabled = False
			lb31.Enabled = False
			te42.Text = String.Format("", info.VideoInfo.DriverName)

		Catch ex As Exception
			ErrorLogger.LogToEventLog(ex)
		End Try
	End Sub

End Class
