''' <summary>
''' Base wait dialog whose Cancel button only sets a flag, so running work must poll IsCancel to
''' stop. IsError reports Err, which subclasses are left to set, and the progress bar starts with a
''' range of 1 to 1.
''' </summary>
Public Class WaitDialogBase

    Protected OwnerForm As Form

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Cancel = False
        Err = False
        ' プログレスバーの初期右設定
        pbDownloading.Minimum = 1
        pbDownloading.Maximum = 1
        pbDownloading.Value = 1

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel = True
    End Sub

    Protected Cancel As Boolean
    Protected Err As Boolean

    Public Function IsCancel() As Boolean
        Return Cancel
    End Function
    Public Function IsError() As Boolean
        Return Err
    End Function
End Class
