''' <summary>
''' Tests the simulation form from end to end. Each expected stage line is rebuilt from GL.Expect
''' and the saved history, then compared with what the wait dialog lists. RunWith fills the four
''' text boxes and clicks run. Listed then takes the one open wait dialog, collects its list and its
''' info line, and closes it. The fact runs a full run, a cancelled run and invalid inputs inside
''' Ui.Run, and checks the recorded message boxes last.
''' </summary>
Public Class SimulateTests

    ''' <summary>The line FrmSimulate should list for a stage: each set GL.Expect predicts, with its hits on the next draw.</summary>
    Private Shared Function Expected(ByVal percent As Integer, ByVal adjust As Double, ByVal stage As Integer, ByVal hists As HistoryInfos) As String
        Dim clsExpect As New GetterMiniLoto.GL.Expect
        clsExpect.DoExpect2(percent, adjust, stage)
        ' FirstResults is flattened to integers, and each run of five numbers makes one predicted
        ' set.
        Dim sets = clsExpect.FirstResults.Cast(Of Object)().Select(Function(n) CInt(n)).ToArray()
        ' The hits are counted against the first five numbers of the draw after the stage.
        Dim drawn = Numbers(hists(stage + 1)).Split(","c).Take(5).Select(Function(n) CInt(n))
        ' For example, with ten numbers and stage 50 the line starts with 第51回 and holds two
        ' groups, each printed as " n n n n n(h)", where h counts the group's numbers found in the
        ' draw.
        Return "第" & (stage + 1) & "回:" & String.Concat(Enumerable.Range(0, sets.Length \ 5).Select(
            Function(k) " " & String.Concat(sets.Skip(k * 5).Take(5).Select(Function(n) " " & n)) & "(" & sets.Skip(k * 5).Take(5).Intersect(drawn).Count() & ")"))
    End Function

    ''' <summary>Enters percent, adjust, first and last stage, and presses the run button.</summary>
    Private Shared Sub RunWith(ByVal f As FrmSimulate, ByVal inputs As String())
        f.txtPercent.Text = inputs(0)
        f.txtAdjust.Text = inputs(1)
        f.txtFromStage.Text = inputs(2)
        f.txtToStage.Text = inputs(3)
        f.btnRun.PerformClick()
    End Sub

    ''' <summary>Runs the inputs given and closes the wait dialog with 閉じる: its list, then its last info line.</summary>
    Private Shared Function Listed(ByVal f As FrmSimulate, ByVal ParamArray inputs As String()) As String()
        RunWith(f, inputs)
        ' Single throws when no wait dialog or more than one is open, so every earlier dialog must
        ' already be closed.
        Dim dlg = Application.OpenForms.OfType(Of SimulateWaitDlg)().Single()
        Assert.True(dlg.btnClose.Visible)
        Assert.False(dlg.btnCancel.Visible)
        ' The info text comes last, so the result has one more entry than the list has items.
        Dim lines = dlg.lbResult.Items.Cast(Of String)().Concat({dlg.lblInfo.Text}).ToArray()
        dlg.btnClose.PerformClick()
        Return lines
    End Function

    <Fact>
    Public Sub ListsEachStageWithItsHitsAndChecksInput()
        NewFolder()
        Dim hists = SaveHistory(60)
        Dim ui1 = Ui.Run(Sub(u)
                             Dim main = StartMain()
                             u.OnShown(Of FrmSimulate)(Sub(f)
                                                           Dim lines = Listed(f, "0", "0", "50", "52")
                                                           Assert.Equal({50, 51, 52}.Select(Function(s) Expected(0, 0, s, hists)).Concat({"完了しました。"}), lines)
                                                           ' With percent 0 and adjust 0, every stage line
                                                           ' lists five sets.
                                                           Assert.All(lines.Take(3), Sub(l) Assert.Equal(5, l.Count(Function(c) c = "("c)))
                                                           lines = Listed(f, "189", "3.76", "50", "52")
                                                           Assert.Equal({50, 51, 52}.Select(Function(s) Expected(189, 3.76, s, hists)).Concat({"完了しました。"}), lines)
                                                           Assert.All(lines.Take(3), Sub(l) Assert.True(l.Count(Function(c) c = "("c) <= 1))

                                                           ' Queued now, the click comes at the first stage's DoEvents: that stage ends, no other starts.
                                                           f.BeginInvoke(New MethodInvoker(Sub() Application.OpenForms.OfType(Of SimulateWaitDlg)().Single().btnCancel.PerformClick()))
                                                           Assert.Equal({Expected(0, 0, 44, hists), "中止しました。"}, Listed(f, "0", "0", "44", "59"))

                                                           ' In order, these are an empty last stage, a
                                                           ' non-numeric adjust, a start of 43 and an end of
                                                           ' 60, which match the four messages checked below.
                                                           For Each bad In {({"0", "0", "50", ""}), ({"0", "x", "50", "52"}), ({"0", "0", "43", "52"}), ({"0", "0", "50", "60"})}
                                                               RunWith(f, bad)
                                                           Next
                                                           Assert.Empty(Application.OpenForms.OfType(Of SimulateWaitDlg)())
                                                           f.Close()
                                                       End Sub)
                             ' The OnShown handler is queued before this click, so Ui hands it the
                             ' simulation form as soon as that form shows.
                             main.mnuSimulate.PerformClick()
                         End Sub)
        Assert.Equal({"終了回" & vbNewLine & "を入力して下さい。", "調整値は数値で入力して下さい。",
                      "開始回は44以上、終了回は59以下で入力して下さい。", "開始回は44以上、終了回は59以下で入力して下さい。"}, ui1.Messages)
    End Sub
End Class
