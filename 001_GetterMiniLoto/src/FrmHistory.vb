' Shows the stored draw history in a grid, newest first. On load it reads the history collection
' from the XML store, copies each entry into a seven-column string DataTable in reverse collection
' order, binds that table to the grid and then sets every column to a fixed width. Any failure
' while loading is logged and shown, and the form is disposed.
Option Explicit On 

Imports System.ComponentModel
Imports System.Reflection

Imports log4net

Friend Class FrmHistory
    Private ReadOnly logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    Private Sub frmHistory_FormClosed(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    ' ロード
    Private Sub frmHistory_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim objHistoryInfos As HistoryInfos

        Dim oDataTable As New DataTable

        Try
            objHistoryInfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
            With oDataTable.Columns
                .Add("回別", Type.GetType("System.String"))
                .Add("本数字1", Type.GetType("System.String"))
                .Add("本数字2", Type.GetType("System.String"))
                .Add("本数字3", Type.GetType("System.String"))
                .Add("本数字4", Type.GetType("System.String"))
                .Add("本数字5", Type.GetType("System.String"))
                .Add("ボ数字", Type.GetType("System.String"))
            End With

            Dim iRec As Integer
            Dim r As DataRow

            With Me.grdHistory

                ' Walks the 1-based item indexes from Count down to 1, so the last entry in the
                ' collection becomes the first grid row; with Count = 0 the body never runs and
                ' the grid shows only the headers.
                For iRec = objHistoryInfos.Count To 1 Step -1
                    r = oDataTable.NewRow()
                    r.Item(0) = objHistoryInfos.Item(iRec).Stage
                    r.Item(1) = objHistoryInfos.Item(iRec).MainNum1
                    r.Item(2) = objHistoryInfos.Item(iRec).MainNum2
                    r.Item(3) = objHistoryInfos.Item(iRec).MainNum3
                    r.Item(4) = objHistoryInfos.Item(iRec).MainNum4
                    r.Item(5) = objHistoryInfos.Item(iRec).MainNum5
                    r.Item(6) = objHistoryInfos.Item(iRec).BonusNum
                    oDataTable.Rows.Add(r)
                Next

                .DataSource = oDataTable

                ' Must run after DataSource is set, because the grid's columns are only generated
                ' from the bound table; each of the seven columns gets width 62.
                For iRec = 0 To (.Columns.Count - 1)
                    .Columns(iRec).Width = 62
                Next

            End With

        Catch ex As Exception
            logger.Fatal(ex.Source, ex)
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
            ' Disposes rather than closing, so a failed load never leaves a half-filled form
            ' behind.
            Me.Dispose()
        End Try
    End Sub
End Class
