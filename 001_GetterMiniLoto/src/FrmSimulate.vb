Imports log4net
Imports GetterMiniLoto.GL.DataUtils
Imports GetterMiniLoto.GL.MsgUtils

''' <summary>
''' Back-tests the prediction: for each stage in the range, predicts from the draws up to that stage
''' and counts how many numbers of each set the next draw hit.
''' </summary>
Friend Class FrmSimulate
    Private ReadOnly logger As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim inputs() As TextBox = {txtPercent, txtAdjust, txtFromStage, txtToStage}
        ' Each missing field adds its Tag on its own line, so one warning lists them all.
        Dim mess As String = ""
        For Each txt As TextBox In inputs
            If "".Equals(txt.Text) Then
                mess &= txt.Tag & vbNewLine
            End If
        Next
        If Not "".Equals(mess) Then
            MsgBoxUtils.ShowWarning(mess & "を入力して下さい。")
            Exit Sub
        End If
        For Each txt As TextBox In inputs
            If Not IsNumeric(txt.Text) Then
                MsgBoxUtils.ShowWarning(txt.Tag & "は数値で入力して下さい。")
                Exit Sub
            End If
        Next

        Dim historyinfos As HistoryInfos = XmlUtils.GetHistoryInfos()
        Dim iFromStage As Integer = CInt(txtFromStage.Text)
        Dim iToStage As Integer = CInt(txtToStage.Text)
        ' The prediction seeds from the draw txtTerm stages back, and each stage is checked
        ' against the draw after it.
        Dim iTerm As Integer = Integer.Parse(FrmMain.txtTerm.Text)
        Dim iLastStage As Integer = historyinfos(historyinfos.Count).Stage
        If iFromStage <= iTerm Or iToStage >= iLastStage Then
            MsgBoxUtils.ShowWarning(txtFromStage.Tag & "は" & (iTerm + 1) & "以上、" & _
                                    txtToStage.Tag & "は" & (iLastStage - 1) & "以下で入力して下さい。")
            Exit Sub
        End If

        Dim dlg As New SimulateWaitDlg(Me, "シミュレート中...")
        Try
            dlg.WatchStart()
            dlg.Show(Me)
            For iStage As Integer = iFromStage To iToStage
                If dlg.IsCancel() Then
                    Exit For
                End If
                dlg.lblInfo.Text = "第" & iStage & "回までの履歴で予想中..."
                Application.DoEvents()

                Dim clsExpect As New GL.Expect
                clsExpect.DoExpect2(CInt(txtPercent.Text), CDbl(txtAdjust.Text), iStage)
                dlg.lbResult.Items.Add(EditResult(clsExpect.FirstResults, historyinfos(CStr(iStage + 1))))
                clsExpect.Dispose()
                Application.DoEvents()
            Next
            dlg.lblInfo.Text = IIf(dlg.IsCancel(), "中止しました。", "完了しました。")
        Catch ex As Exception
            logger.Fatal(ex.Source, ex)
            MsgBoxUtils.ShowError(ex)
        Finally
            ' The timer stops first, so the label keeps the elapsed time that WatchStop resets.
            dlg.tmSimulate.Enabled = False
            dlg.WatchStop()
            dlg.btnCancel.Visible = False
            dlg.btnClose.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' One line per stage: the draw it is checked against, then each set with its hit count.
    ''' </summary>
    Private Function EditResult(ByVal pResults As Collection, ByVal pHistoryInfo As HistoryInfo) As String
        Dim hits() As Short = {pHistoryInfo.MainNum1, pHistoryInfo.MainNum2, pHistoryInfo.MainNum3, _
                               pHistoryInfo.MainNum4, pHistoryInfo.MainNum5}
        Dim sLine As String = "第" & pHistoryInfo.Stage & "回:"
        ' FirstResults holds the sets flat, five numbers a set.
        For i As Integer = 1 To pResults.Count Step 5
            Dim cnt As Integer = 0
            sLine &= " "
            For j As Integer = i To i + 4
                sLine &= " " & pResults(j)
                If Array.IndexOf(hits, CShort(pResults(j))) >= 0 Then
                    cnt += 1
                End If
            Next
            sLine &= "(" & cnt & ")"
        Next
        Return sLine
    End Function
End Class
