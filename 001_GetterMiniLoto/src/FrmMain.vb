''' <summary>
''' Main window of a mini-loto prediction tool. On load it restores two saved XML files through the
''' XmlUtils singleton, if they exist. The predict button builds a new GL.Expect from the stored
''' draw history and copies its FirstResults into result labels 0–24. It then sorts each block of
''' five labels numerically. clsExpect holds the latest prediction for other forms through
''' getExpect, and the result labels are the data source for the text-file export, so exporting or
''' mailing makes sense only after a prediction run has filled them.
''' </summary>
Friend Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STAThread is required for Windows Forms; the app runs the My.Forms default instance, so
    ''' other code reaching FrmMain gets this same window.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(My.Forms.FrmMain)
    End Sub

    Private colNumInfos As NumberInfos = Nothing

    ''' <summary>
    ''' Latest prediction; it stays Nothing until the predict button has run once, and each run
    ''' disposes the previous one before replacing it.
    ''' </summary>
    Private clsExpect As GL.Expect = Nothing

    Public ReadOnly Property getExpect() As GL.Expect
        Get
            Return clsExpect
        End Get
    End Property

    Private Sub CFrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim xml As GL.DataUtils.XmlUtils
            xml = GL.DataUtils.XmlUtils.GetInstance()
            ' Each file is deserialized only when present; a FileNotFoundException is swallowed
            ' without a log entry or message, while any other failure is logged as fatal and shown
            ' to the user.
            If System.IO.File.Exists(My.Resources.DataFileName) Then xml.DeserializeClass()
            If System.IO.File.Exists(My.Resources.MailSetupFileName) Then xml.DeserializeClass2()

        Catch ex1 As System.IO.FileNotFoundException
        Catch ex As Exception
            logger.Fatal(ex.Source, ex)
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        End Try
    End Sub

    Public Sub mnuEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnd.Click
        Me.Dispose()
    End Sub

    Private Sub btnRunLoto6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRunLoto6.Click
        Try
            With Me

                ' Release the previous prediction before anything else, including the
                ' empty-history check below.
                If Not (clsExpect Is Nothing) Then
                    clsExpect.Dispose()
                End If
                Dim myHistoryInfos As HistoryInfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
                ' With no history there is nothing to predict from; returning here still runs the
                ' Finally block, which restores the button and cursor.
                If (myHistoryInfos.Count() = 0) Then
                    GL.MsgUtils.MsgBoxUtils.ShowWarning("当選履歴データがありません。" & vbCrLf & _
                                                        "インターネットに接続し、当選履歴データを取得して下さい。")
                    Return
                End If
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                .btnRunLoto6.Enabled = False

                Dim i As Integer
                ' Blank every label first so numbers from an earlier run never mix with the new
                ' ones.
                For i = 0 To .lblResult.Count() - 1
                    .lblResult(i).Text = ""
                Next i

                clsExpect = New GL.Expect
                ' The history is indexed by its Count to reach the newest draw, so with 300 stored
                ' draws item 300 is used and the target stage shown becomes 301.
                clsExpect.DoExpect2(0, 0, myHistoryInfos(myHistoryInfos.Count()).Stage)
                .txtTarget.Text = CStr(myHistoryInfos(myHistoryInfos.Count()).Stage + 1)

                Dim lngLooper As Integer
                ' FirstResults is read from 1 to Count, and item k lands in label k-1.
                For lngLooper = 1 To clsExpect.FirstResults.Count
                    .lblResult(lngLooper - 1).Text = CStr(clsExpect.FirstResults(lngLooper))
                Next lngLooper

                ' Sort each block of five labels separately, so every line of the display is in
                ' ascending order.
                SortDisp(0, 4)
                SortDisp(5, 9)
                SortDisp(10, 14)
                SortDisp(15, 19)
                SortDisp(20, 24)

                ' These menus read the labels and the prediction, so they are enabled only once a
                ' run has reached this point without an exception.
                mnuExpectOutput.Enabled = True
                mnuSendMail.Enabled = True
            End With
        Catch ex As Exception
            logger.Fatal(ex.Source, ex)
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        Finally
            btnRunLoto6.Enabled = True
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Resets the display to its pre-prediction state: the target is blanked, all labels are
    ''' emptied and prediction can run again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClear.Click
        Try
            With Me
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                .btnRunLoto6.Enabled = True
                .btnClear.Enabled = False
                .txtTarget.Text = ""

                Dim lngLooper As Integer
                For lngLooper = 0 To .lblResult.Count() - 1
                    .lblResult(lngLooper).Text = ""
                Next lngLooper
            End With
        Catch ex As Exception
            logger.Fatal(ex.Source, ex)
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub mnuHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistory.Click
        Dim myHistoryInfos As HistoryInfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
        If (myHistoryInfos.Count() = 0) Then
            GL.MsgUtils.MsgBoxUtils.ShowWarning("当選履歴データがありません。" & vbCrLf & _
                                                "インターネットに接続し、当選履歴データを取得して下さい。")
        Else
            FrmHistory.ShowDialog()
        End If
    End Sub

    Private Sub mnuGetHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGetHistory.Click
        Dim dlg As DownLoadDlg
        ' The dialog runs the download itself; a message is shown only when IsError is false,
        ' distinguishing a user cancel from success, and the dialog is disposed in every case.
        dlg = New DownLoadDlg(Me, "当選履歴データを取得中...")

        dlg.DownLoad()
        If (dlg.IsError() = False) Then
            If (dlg.IsCancel() = True) Then
                GL.MsgUtils.MsgBoxUtils.ShowWarning("当選履歴データの取得を中止しました。")
            Else
                GL.MsgUtils.MsgBoxUtils.ShowInfomation("当選履歴データを取得しました。")
            End If
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the lstSort list box as a scratch buffer: ArrayList.Adapter wraps its Items in place,
    ''' so the sort reorders the list box itself, and the sorted texts are written back to labels
    ''' pFrom through pTo. A plain string sort would put "10" before "9", hence the IntegerSorter.
    ''' </summary>
    Private Sub SortDisp(ByVal pFrom As Integer, ByVal pTo As Integer)
        Dim i As Integer
        With Me
            .lstSort.Items.Clear()
            For i = pFrom To pTo
                .lstSort.Items.Add(.lblResult(i).Text)
            Next i

            Dim arrayToSort As ArrayList = ArrayList.Adapter(.lstSort.Items)
            arrayToSort.Sort(New GetterMiniLoto.GL.SortUtils.IntegerSorter())

            For i = 0 To .lstSort.Items.Count - 1
                .lblResult(pFrom + i).Text = .lstSort.Items(i).ToString
            Next i
        End With
    End Sub

    Private Sub mnuCsvOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCsvOutput.Click
        Dim myHistoryInfos As HistoryInfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
        Dim myHistoryInfo As GL.DataUtils.HistoryInfo
        ' The writer opens before the emptiness check, so miniloto.csv in the current directory is
        ' created or overwritten even when there is no history to write.
        Dim writer As New System.IO.StreamWriter("miniloto.csv")
        Dim strEntry As String = ""
        If (myHistoryInfos.Count() = 0) Then
            writer.Dispose()
            GL.MsgUtils.MsgBoxUtils.ShowWarning("当選履歴データがありません。" & vbCrLf & _
                                                "インターネットに接続し、当選履歴データを取得して下さい。")
        Else
            For Each myHistoryInfo In myHistoryInfos
                ' One row per draw: stage, the five main numbers and the bonus number, comma
                ' separated and ending in CRLF; all rows are built in memory and written at once.
                strEntry = strEntry & myHistoryInfo.Stage & ","
                strEntry = strEntry & CStr(myHistoryInfo.MainNum1) & ","
                strEntry = strEntry & CStr(myHistoryInfo.MainNum2) & ","
                strEntry = strEntry & CStr(myHistoryInfo.MainNum3) & ","
                strEntry = strEntry & CStr(myHistoryInfo.MainNum4) & ","
                strEntry = strEntry & CStr(myHistoryInfo.MainNum5) & ","
                strEntry = strEntry & CStr(myHistoryInfo.BonusNum) & vbCrLf
            Next
            writer.Write(strEntry)
            writer.Dispose()

            GL.MsgUtils.MsgBoxUtils.ShowInfomation("当選履歴データをCSVファイルに出力しました。")
        End If
    End Sub

    Private Sub mnuExpectOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpectOutput.Click
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim outputData As String = ""
        ' The file name joins two label captions around the target stage, relative to the current
        ' directory.
        Dim writer As New System.IO.StreamWriter(Label1.Text & txtTarget.Text & Label2.Text & ".txt")
        With Me
            ' Walks the labels in blocks of five: the manual i + 4 plus the loop's own step gives
            ' i = 0, 5, 10, 15, 20, and each block start selects its heading label.
            For i = 0 To .lblResult.Count() - 1
                Select Case i

                    Case 0
                        outputData = outputData & " " & Label4.Text
                    Case 5
                        outputData = outputData & " " & Label5.Text
                    Case 10
                        outputData = outputData & " " & Label6.Text
                    Case 15
                        outputData = outputData & " " & Label7.Text
                    Case 20
                        outputData = outputData & " " & Label8.Text
                End Select

                For j = 0 To 4
                    ' Each number is padded to width two so single digits line up, for example "7"
                    ' becomes " 7".
                    outputData = outputData & " " & .lblResult(i + j).Text.PadLeft(2, " "c)
                Next j
                outputData = outputData & vbCrLf
                i = i + 4
            Next i
        End With
        ' Converts the whole text, including spaces and digits, to full-width characters before
        ' writing.
        outputData = StrConv(outputData, VbStrConv.Wide)
        writer.Write(outputData)
        writer.Dispose()
        GL.MsgUtils.MsgBoxUtils.ShowInfomation("予想結果をファイルに出力しました。")
    End Sub

    Private Sub mnuAboutBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutBox.Click
        FrmAboutBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Simulation requires stored history, so the dialog opens only when at least one draw exists.
    ''' </summary>
    Private Sub mnuSimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimulate.Click
        Dim myHistoryInfos As HistoryInfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
        If (myHistoryInfos.Count() = 0) Then
            GL.MsgUtils.MsgBoxUtils.ShowWarning("当選履歴データがありません。" & vbCrLf & _
                                                "インターネットに接続し、当選履歴データを取得して下さい。")
            Exit Sub
        End If
        FrmSimulate.ShowDialog()
    End Sub

    Private Sub Frame1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame1.Enter

    End Sub


    Private Sub mnuMailSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMailSetup.Click
        FrmMailSetup.ShowDialog()
    End Sub

    Private Sub mnuSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendMail.Click
        FrmMailSend.ShowDialog()
    End Sub

#Region "クラスロガー定数定義"

    ''' <summary>
    ''' クラス内変数定義：ロガーオブジェクトを使用する。（Log4net)
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadOnly logger As log4net.ILog = _
       log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region

End Class
