Imports System.IO

Public Class DownloadTests

    ''' <summary>
    ''' Lines beginning with "#" are skipped; every other line is one draw in the same
    ''' stage,day,numbers shape that Held builds.
    ''' </summary>
    Private Shared Function Draws(ByVal dataFile As String) As IEnumerable(Of String)
        Return File.ReadAllLines(dataFile).Where(Function(l) Not l.StartsWith("#"))
    End Function

    Private Shared Function Held() As IEnumerable(Of String)
        ' LotteryDay is trimmed before joining. Equal sequences therefore mean every served draw
        ' was stored, in order, with nothing extra.
        Return XmlUtils.GetHistoryInfos().Select(Function(h) h.Stage & "," & h.LotteryDay.Trim() & "," & Numbers(h))
    End Function

    <Fact>
    Public Sub FetchesEveryDrawThenJustTheNewOne()
        ' A private copy lets the test append a draw without touching the shared data file under
        ' stubs.
        Dim dataFile = Path.Combine(NewFolder(), "draws.csv")
        File.Copy(Path.Combine(StubsFolder, "draws.csv"), dataFile)
        ' The constructor returns only once port 18080 accepts a connection, so the menu click
        ' below does not race the server start.
        Using site As New StandIn("results_site.py", """" & dataFile & """", 18080)
            ' With no history held, this first download has to fetch every draw the script serves.
            Dim ui1 = Ui.Run(Sub(u) StartMain().mnuGetHistory.PerformClick())
            Assert.Equal({"当選履歴データを取得しました。"}, ui1.Messages)
            Assert.Equal(Draws(dataFile), Held())

            ' The saved file is read back at the next start.
            Restart()
            ' Restart has emptied the history in memory, so only loading the saved file at startup
            ' can make Held match again.
            Ui.Run(Sub(u) StartMain())
            Assert.Equal(Draws(dataFile), Held())

            ' After the append, the second download must add only stage 1446 on top of the
            ' reloaded history and report the same message.
            File.AppendAllText(dataFile, "1446,2026/12/22,1,9,17,24,31,5" & vbLf)
            Dim ui2 = Ui.Run(Sub(u) StartMain().mnuGetHistory.PerformClick())
            Assert.Equal({"当選履歴データを取得しました。"}, ui2.Messages)
            Assert.Equal(Draws(dataFile), Held())
        End Using
        Restart()
        ' The script has been stopped, so this count can only come from the file written by the
        ' second download.
        XmlUtils.GetInstance().DeserializeClass()
        Assert.Equal(1446, XmlUtils.GetHistoryInfos().Count)
        ' Saving over the file replaces it.
        XmlUtils.GetInstance().SerializeClass()
        ' If saving appended to the old file instead of overwriting it, this reload would no
        ' longer give exactly 1446 draws.
        XmlUtils.GetInstance().DeserializeClass()
        Assert.Equal(1446, XmlUtils.GetHistoryInfos().Count)
    End Sub

    <Fact>
    Public Sub CancelAndErrorsLeaveTheFileAsItWas()
        NewFolder()
        SaveHistory(50)
        ' The raw bytes of the 50-draw file are the baseline; every failure below is checked
        ' against them byte for byte.
        Dim saved = File.ReadAllBytes(GetterMiniLoto.My.Resources.DataFileName)
        Using site As New StandIn("results_site.py", """" & Path.Combine(StubsFolder, "draws.csv") & """", 18080)
            Dim ui1 = Ui.Run(Sub(u)
                                 Dim main = StartMain()
                                 ' Queued now, the click comes at the first page's DoEvents.
                                 main.BeginInvoke(New MethodInvoker(Sub() Application.OpenForms.OfType(Of DownLoadDlg)().Single().btnCancel.PerformClick()))
                                 ' The queued cancel runs inside this click, and Single fails
                                 ' unless exactly one DownLoadDlg is open at that moment.
                                 main.mnuGetHistory.PerformClick()
                             End Sub)
            Assert.Equal({"当選履歴データの取得を中止しました。"}, ui1.Messages)
            Assert.Equal(saved, File.ReadAllBytes(GetterMiniLoto.My.Resources.DataFileName))
        End Using

        Restart()
        ' No server is listening now, so the first page request fails and the single message names
        ' GLHttpComm.GetHtml.
        Dim ui2 = Ui.Run(Sub(u) StartMain().mnuGetHistory.PerformClick())
        Assert.Single(ui2.Messages)
        Assert.Contains("GLHttpComm.GetHtml", ui2.Messages(0))
        Assert.Equal(saved, File.ReadAllBytes(GetterMiniLoto.My.Resources.DataFileName))

        ' A month whose page fails stops the download too, rather than saving the history with a gap.
        File.WriteAllLines("draws.csv", File.ReadAllLines(Path.Combine(StubsFolder, "draws.csv")).Where(Function(l) Not l.Contains(",2025/06/")))
        Restart()
        ' The trimmed file sits in the current folder, and GetFullPath passes its absolute path to
        ' the script.
        Using site As New StandIn("results_site.py", """" & Path.GetFullPath("draws.csv") & """", 18080)
            Dim ui3 = Ui.Run(Sub(u) StartMain().mnuGetHistory.PerformClick())
            Assert.Single(ui3.Messages)
            Assert.Contains("(404) Not Found", ui3.Messages(0))
        End Using
        Assert.Equal(saved, File.ReadAllBytes(GetterMiniLoto.My.Resources.DataFileName))
    End Sub

    ''' <summary>
    ''' Every cell, header cells included, gets cellClass, and each row array becomes one table row,
    ''' so the same draws can be given in either page layout.
    ''' </summary>
    Private Shared Function Page(ByVal cellClass As String, ByVal ParamArray rows As String()()) As String
        Dim header = "<tr><th class=""" & cellClass & """>回別</th><th class=""" & cellClass & """>抽せん日</th><th class=""" & cellClass & """ colspan=""5"">本数字</th><th class=""" & cellClass & """>ボーナス数字</th></tr>"
        Return "<table>" & header & String.Concat(rows.Select(Function(r) "<tr>" & String.Concat(r.Select(Function(c) "<td class=""" & cellClass & """>" & c & "</td>")) & "</tr>")) & "</table>"
    End Function

    <Fact>
    Public Sub ParsersGiveDrawsInStageOrderAndSkipHeldStages()
        Dim util As New CGLHttpUtil
        Dim oldPage = Page("num", {"第1回", "1999年04月13日", "4", "9", "12", "16", "17", "(27)"}, {"第2回", "1999年04月20日", "5", "11", "18", "21", "31", "(25)"})
        ' Parse puts one cell per line, drops 第 and 回 from the stage, rewrites the date as
        ' yyyy/MM/dd and keeps the bonus in parentheses.
        Assert.Equal(String.Join(vbCrLf, "1", "1999/04/13", "4", "9", "12", "16", "17", "(27)", "2", "1999/04/20", "5", "11", "18", "21", "31", "(25)"), util.Parse(oldPage))

        ' This layout lists the newest draw first, and stage 2 is already held with a MainNum1 of
        ' 2 that differs from the page.
        Dim newPage = Page("center", {"第3回", "1999年04月27日", "3", "8", "9", "18", "27", "(29)"}, {"第2回", "1999年04月20日", "5", "11", "18", "21", "31", "(25)"})
        Dim hists As New HistoryInfos
        hists.Add(New HistoryInfo With {.Stage = 1, .MainNum1 = 1})
        hists.Add(New HistoryInfo With {.Stage = 2, .MainNum1 = 2})
        ' RevStr turns Parse2's newest-first output into stage order, so stage 3 ends up after 1
        ' and 2 while the held stage 2 is left as it was.
        Ui.Run(Sub(u) util.SetHistoryInfo(New DownLoadDlg().RevStr(util.Parse2(newPage)), hists))
        Assert.Equal({1, 2, 3}, hists.Select(Function(h) h.Stage))
        Assert.Equal(2, hists("2").MainNum1)
        ' Stored numbers lose the parentheses around the bonus, so the bonus reads 29 and not
        ' (29).
        Assert.Equal("3,8,9,18,27,29", Numbers(hists(3)))
        Assert.Equal("1999/04/27", hists(3).LotteryDay.Trim())
    End Sub
End Class
