' Downloads the draw history from web pages and saves it to the data file, with this dialog
' showing progress. DownLoad is the entry point. It shows the dialog and sizes the progress bar
' from the last stored draw date. It then runs the old-layout page pass, the month-by-month
' new-layout pass and the latest-results page, checking Cancel between them. Any exception sets
' Err, is logged and shown, and the Finally block closes the dialog in every case.
Imports log4net
Imports GetterMiniLoto.GL.DataUtils
Imports GetterMiniLoto.GL.MsgUtils

''' <summary>
''' ＤＯＷＮロード
''' </summary>
''' <remarks></remarks>
Partial Public Class DownLoadDlg
	Inherits WaitDialogBase
	Private ReadOnly logger As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

	''' <summary>
	''' コンストラクタ
	''' </summary>
	''' <remarks></remarks>
	Public Sub New()

	End Sub

	''' <summary>
	''' コンストラクタ
	''' </summary>
	''' <param name="OwnerForm"></param>
	''' <param name="CaptionStr"></param>
	''' <remarks></remarks>
	Public Sub New(ByVal OwnerForm As System.Windows.Forms.Form, ByVal CaptionStr As String)
		' Passes the owner form to the base dialog and uses the caption as the window title.
		Me.OwnerForm = OwnerForm
		Me.Text = CaptionStr
	End Sub

	''' <summary>
	''' One instance serves all three passes, so every fetch, parse and SetHistoryInfo call goes
	''' through it.
	''' </summary>
	Private cHttpUtil As CGLHttpUtil = New CGLHttpUtil

	''' <summary>
	''' ＤＯＷＮロード
	''' </summary>
	''' <remarks></remarks>
	Public Sub DownLoad()
		Dim historyinfos As HistoryInfos
		Dim bDate As Date
		Dim sDate() As String
		Dim sHtmlString As String = ""
		Dim sLatestString As String = ""

		Try
			Me.Show()
			Me.Refresh()

			'もう履歴ファイルは必要ないので作成した。
			historyinfos = XmlUtils.GetHistoryInfos
			' With no stored history the count starts from the FirstLotteryDay resource, otherwise
			' from the last entry, since Item runs from 1 to Count. The day string is split on '/'
			' into year, month and day.
			If historyinfos.Count = 0 Then
				sDate = My.Resources.FirstLotteryDay.Split("/")
			Else
				sDate = (historyinfos.Item(historyinfos.Count).LotteryDay).Split("/")
			End If
			'抽選日にセット
			bDate = New Date(CInt(sDate(0)), CInt(sDate(1)), CInt(sDate(2)))
			bDate = bDate.AddDays(7)

			' Sets one step per month still to fetch plus one for the latest page. DateDiff counts
			' month boundaries crossed, so a start date in the current month gives 1.
			' ProgressBar.Increment stops at Maximum, so the ten steps per old-layout page cannot
			' push it past the end.
			pbDownloading.Maximum = DateDiff(DateInterval.Month, bDate, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1

			'古いレイアウトの履歴取得
			GetHistoryOldLayout()

			If Cancel Then
				Exit Sub
			End If

			'新しいレイアウトの履歴を取得
			GetHistoryNewLayout()

			If Cancel Then
				Exit Sub
			End If

			'前回の当選番号
			sHtmlString = cHttpUtil.GetHtml(My.Resources.BaseURL & My.Resources.LatestFileName)
			sLatestString = cHttpUtil.Parse2(sHtmlString)

			'抽選日の順になってしまっているため入れ替え
			sLatestString = RevStr(sLatestString)

			'当選番号をセット
			cHttpUtil.SetHistoryInfo(sLatestString, historyinfos)

			pbDownloading.Increment(1)
			Me.Update()
			Application.DoEvents()

			Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(HistoryInfos))
			Using fs As New System.IO.FileStream(My.Resources.DataFileName, System.IO.FileMode.Create)
				serializer.Serialize(fs, historyinfos)
				fs.Close()
			End Using
		Catch ex As System.Exception
			Err = True
			logger.Fatal(ex.Source, ex)
			MsgBoxUtils.ShowError(ex)
		Finally
			Me.Close()
		End Try
	End Sub

	''' <summary>
	''' 古いレイアウトの履歴を読み込み
	''' </summary>
	''' <remarks></remarks>
	Private Sub GetHistoryOldLayout()
		'当選結果ファイル名
		Dim idx As Integer = 1
		Dim sFileName As String = ""
		Dim sHtmlString As String = ""
		Dim sParseString As String = ""
		Dim historyinfos As HistoryInfos

		'xmlファイル
		historyinfos = XmlUtils.GetHistoryInfos

		If historyinfos.Count > 0 Then
			' Resumes after the last stored stage; with an empty history, paging starts at 1.
			idx = historyinfos.Item(historyinfos.Count).Stage + 1
		End If

		While idx <= My.Resources.OldLayoutPage
			If Cancel Then
				Exit While
			End If

			'バックアップ当選番号を１から終わりまで取得
			pbDownloading.Increment(1)
			Me.Update()

			' idx is zero-padded to four digits, so idx 51 gives loto0051.html. Because idx steps
			' by 50, the pages requested are 1, 51, 101 and so on, up to OldLayoutPage.
			sFileName = "loto" & idx.ToString("0000") & ".html"
			sHtmlString = cHttpUtil.GetHtml(My.Resources.BacknumberURL & sFileName)

			pbDownloading.Increment(1)
			Me.Update()

			sParseString = cHttpUtil.Parse(sHtmlString)

			pbDownloading.Increment(1)
			Me.Update()

			cHttpUtil.SetHistoryInfo(sParseString, historyinfos)

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			pbDownloading.Increment(1)
			Me.Update()

			'ファイル名をセット
			idx += 50
			Application.DoEvents()
		End While
	End Sub

	''' <summary>
	''' 新しいレイアウトの履歴を読み込み
	''' </summary>
	''' <remarks></remarks>
	Private Sub GetHistoryNewLayout()
		'当選結果ファイル名
		Dim historyinfos As HistoryInfos
		Dim bDate As Date
		Dim sDate() As String
		Dim sFileName As String = ""
		Dim sHtmlString As String = ""
		Dim sLatestString As String = ""

		'xmlファイル
		historyinfos = XmlUtils.GetHistoryInfos

		'抽選日にセット
		sDate = (historyinfos.Item(historyinfos.Count).LotteryDay).Split("/")
		bDate = New Date(CInt(sDate(0)), CInt(sDate(1)), CInt(sDate(2)))
		bDate = bDate.AddDays(7)

		' Fixed-width yyyyMM strings compare in month order, and the current month is excluded, so
		' only past months are read here.
		While bDate.ToString("yyyyMM") < Now.ToString("yyyyMM")
			If Cancel Then
				Exit While
			End If
			sFileName = "loto-" & bDate.ToString("yyyyMM") & ".html"
			Try
				sHtmlString = cHttpUtil.GetHtml(My.Resources.BacknumberURL & sFileName)
				sLatestString = cHttpUtil.Parse2(sHtmlString)
				'抽選日の順になってしまっているため入れ替え
				sLatestString = RevStr(sLatestString)
				cHttpUtil.SetHistoryInfo(sLatestString, historyinfos)
			Catch ex As System.Net.WebException
				' A month that fails stops the download, so the history is not saved with a gap.
				Throw
			Finally
				' This runs even when a fetch fails. Only the yyyyMM part of bDate is used, so
				' each pass moves exactly one month, whatever day AddMonths lands on.
				bDate = bDate.AddMonths(1)
				pbDownloading.Increment(1)
				Me.Update()
				Application.DoEvents()
			End Try
		End While

	End Sub

	''' <summary>
	''' 抽選日の順になってしまっているため入れ替え
	''' </summary>
	''' <param name="sParseStr"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function RevStr(ByVal sParseStr As String) As String
		Dim sEndStr As String = ""
		Dim idx As Integer
		Dim idx2 As Integer
		'抽選日の順になってしまっているため入れ替え
		Dim s1() As String = sParseStr.Split(vbCrLf)
		Dim s2() As String = sParseStr.Split(vbCrLf)

		idx = s1.GetUpperBound(0)
		While idx >= 0
			s2(idx2) = s1(idx - 7)
			s2(idx2 + 1) = s1(idx - 6)
			s2(idx2 + 2) = s1(idx - 5)
			s2(idx2 + 3) = s1(idx - 4)
			s2(idx2 + 4) = s1(idx - 3)
			s2(idx2 + 5) = s1(idx - 2)
			s2(idx2 + 6) = s1(idx - 1)
			s2(idx2 + 7) = s1(idx)
			idx2 = idx2 + 8
			idx = idx - 8
		End While

		For idx = 0 To s2.GetUpperBound(0)
			If idx > 0 Then
				sEndStr += vbCr
			End If
			sEndStr += s2(idx)
		Next

		Return sEndStr
	End Function

End Class
