Imports System.IO

Public Class ProgramTests
    ''' <summary>
    ''' Every job that needs draws shows this exact text when the history is empty.
    ''' </summary>
    Private Const NoHistory As String = "当選履歴データがありません。" & vbCrLf & "インターネットに接続し、当選履歴データを取得して下さい。"

    ''' <summary>Runs FrmMain.Main as the program starts, and ends it with ファイル > 終了.</summary>
    Private Shared Function StartAndEnd() As Ui
        ' The handler is registered before Main runs, because Main returns only after 終了 closes
        ' the main window.
        Return Ui.Run(Sub(u)
                          u.OnShown(Of FrmMain)(Sub(f)
                                                    Assert.Equal("Getter Mini LOTO - MINI LOTOズバリ5点予想", f.Text)
                                                    f.mnuEnd.PerformClick()
                                                End Sub)
                          FrmMain.Main()
                      End Sub)
    End Function

    <Fact>
    Public Sub StartLoadsEachSavedFileThatIsPresent()
        NewFolder()
        ' In an empty folder, startup gives no message and holds no draws.
        Assert.Empty(StartAndEnd().Messages)
        Assert.Equal(0, XmlUtils.GetHistoryInfos().Count)

        SaveHistory(50)
        Restart()
        Assert.Empty(StartAndEnd().Messages)
        Assert.Equal(50, XmlUtils.GetHistoryInfos().Count)

        NewFolder()
        ' Smtp is stored encrypted and Port as a plain number, so the load is checked by
        ' decrypting Smtp after startup.
        XmlUtils.SetMailSetupInfo(New GetterMiniLoto.GL.MailSetupInfo With {.Smtp = CGLSecurityUtil.Encrypt("localhost"), .Port = 25})
        XmlUtils.GetInstance().SerializeClass2()
        Restart()
        Assert.Empty(StartAndEnd().Messages)
        Assert.Equal("localhost", CGLSecurityUtil.Decrypt(XmlUtils.GetMailSetupInfo().Smtp))
        Assert.Equal(25, XmlUtils.GetMailSetupInfo().Port)
    End Sub

    <Fact>
    Public Sub JobsWithoutHistoryWarn()
        NewFolder()
        Dim ui1 = Ui.Run(Sub(u)
                             Dim main = StartMain()
                             main.mnuHistory.PerformClick()
                             main.btnRunLoto6.PerformClick()
                             main.mnuCsvOutput.PerformClick()
                             main.mnuSimulate.PerformClick()
                             ' After each job was refused, file output of the prediction is still
                             ' disabled.
                             Assert.False(main.mnuExpectOutput.Enabled)
                         End Sub)
        Assert.Equal(Enumerable.Repeat(NoHistory, 4), ui1.Messages)
    End Sub

    <Fact>
    Public Sub HistoryShowsNewestFirst()
        NewFolder()
        Dim hists = SaveHistory(50)
        Dim rows As New List(Of String)
        Ui.Run(Sub(u)
                   Dim main = StartMain()
                   u.OnShown(Of FrmHistory)(Sub(f)
                                                For Each r As DataGridViewRow In f.grdHistory.Rows
                                                    rows.Add(String.Join(",", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
                                                Next
                                                f.Close()
                                            End Sub)
                   main.mnuHistory.PerformClick()
               End Sub)
        ' Each grid row holds the stage and then the six numbers, with no date, and row 1 is stage
        ' 50.
        Assert.Equal(Enumerable.Range(1, 50).Reverse().Select(Function(s) s & "," & Numbers(hists(s))), rows)
    End Sub

    <Fact>
    Public Sub PredictionFillsFiveAscendingRowsAndWritesFiles()
        NewFolder()
        Dim hists = SaveHistory(60)
        Dim rows As New List(Of Integer())
        Dim ui1 = Ui.Run(Sub(u)
                             Dim main = StartMain()
                             main.btnRunLoto6.PerformClick()
                             ' With draws 1 to 60 held, the target is stage 61.
                             Assert.Equal("61", main.txtTarget.Text)
                             Assert.Equal(25, main.getExpect.FirstResults.Count)
                             For row = 0 To 4
                                 ' The labels count from 0 while FirstResults counts from 1, so
                                 ' row r shows labels r*5 to r*5+4 and set items r*5+1 to r*5+5.
                                 Dim shown = Enumerable.Range(row * 5, 5).Select(Function(i) CInt(main.lblResult(i).Text)).ToArray()
                                 Dim predicted = Enumerable.Range(row * 5 + 1, 5).Select(Function(i) CInt(main.getExpect.FirstResults(i)))
                                 ' Each row shows its set in ascending order, whatever order the
                                 ' prediction produced.
                                 Assert.Equal(predicted.OrderBy(Function(n) n), shown)
                                 Assert.Equal(5, shown.Distinct().Count())
                                 rows.Add(shown)
                             Next
                             ' Without a stage, the prediction is for the draw after the latest one held.
                             Dim omitted As New GetterMiniLoto.GL.Expect
                             omitted.DoExpect2()
                             Assert.Equal(main.getExpect.FirstResults.Cast(Of Object)(), omitted.FirstResults.Cast(Of Object)())
                             main.mnuCsvOutput.PerformClick()
                             main.mnuExpectOutput.PerformClick()
                         End Sub)
        Assert.Equal({"当選履歴データをCSVファイルに出力しました。", "予想結果をファイルに出力しました。"}, ui1.Messages)
        ' The CSV lists stages oldest first, the reverse of the grid, with no date column.
        Assert.Equal(Enumerable.Range(1, 60).Select(Function(s) s & "," & Numbers(hists(s))), File.ReadAllLines("miniloto.csv"))
        Dim marks = {"①", "②", "③", "④", "⑤"}
        ' Each line is a circled mark and the row's padded numbers, all turned into full-width
        ' characters by StrConv.
        Assert.Equal(Enumerable.Range(0, 5).Select(Function(r) StrConv(" " & marks(r) & String.Concat(rows(r).Select(Function(n) " " & CStr(n).PadLeft(2))), VbStrConv.Wide)),
                     File.ReadAllLines("第61回予想.txt"))
    End Sub

    <Fact>
    Public Sub RowsSortAsNumbers()
        NewFolder()
        Ui.Run(Sub(u)
                   Dim main = StartMain()
                   Dim texts = {"12", "3", "25", "7", "30", "31", "1", "10", "2", "20"}
                   For i = 0 To 9
                       main.lblResult(i).Text = texts(i)
                   Next
                   Dim sortDisp = GetType(FrmMain).GetMethod("SortDisp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' SortDisp takes the first and last label index; as a text sort, "12" would
                   ' come before "3".
                   sortDisp.Invoke(main, New Object() {0, 4})
                   sortDisp.Invoke(main, New Object() {5, 9})
                   ' Each range is sorted on its own, and the labels outside it are left
                   ' untouched.
                   Assert.Equal({"3", "7", "12", "25", "30", "1", "2", "10", "20", "31"}, Enumerable.Range(0, 10).Select(Function(i) main.lblResult(i).Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutBoxShowsAssemblyInformation()
        NewFolder()
        Dim texts As String() = Nothing
        Ui.Run(Sub(u)
                   u.OnShown(Of FrmAboutBox)(Sub(f)
                                                 texts = {f.Text, f.LabelProductName.Text, f.LabelVersion.Text}
                                                 Assert.NotNull(f.LogoPictureBox.Image)
                                                 f.OKButton.PerformClick()
                                             End Sub)
                   StartMain().mnuAboutBox.PerformClick()
               End Sub)
        ' The title, product name and version are read from the assembly, with "ver. " placed
        ' before the version.
        Assert.Equal({"Getter Mini LOTO のバージョン情報", "Getter Mini LOTO", "ver. 1.0.0.0"}, texts)
    End Sub

    <Fact>
    Public Sub HistoryKeepsStageOrderAndKeysThroughXml()
        NewFolder()
        SaveHistory(3)
        XmlUtils.GetInstance().DeserializeClass()
        Dim hists = XmlUtils.GetHistoryInfos()
        Assert.Equal({1, 2, 3}, hists.Select(Function(h) h.Stage))
        ' Assert.Same shows that position 2 and key "2" return the very same stored object after
        ' the XML round trip.
        Assert.Same(hists(2), hists("2"))
        Assert.Throws(Of ArgumentException)(Function() hists("4"))
        ' Add copies its argument, but the copy keeps stage 1, so the duplicate key still throws.
        Assert.Throws(Of ArgumentException)(Function() hists.Add(hists(1)))
    End Sub
End Class
