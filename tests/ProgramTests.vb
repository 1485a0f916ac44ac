Imports System.IO

Public Class ProgramTests
    Private Const NoHistory As String = "当選履歴データがありません。" & vbCrLf & "インターネットに接続し、当選履歴データを取得して下さい。"

    <Fact>
    Public Sub StartLoadsSavedFilesAndEndCloses()
        NewFolder()
        Dim ui1 = Ui.Run(Sub(u)
                             u.OnShown(Of FrmMain)(Sub(f) f.mnuEnd.PerformClick())
                             FrmMain.Main()
                         End Sub)
        Assert.Empty(ui1.Messages)
        Assert.Equal(0, XmlUtils.GetHistoryInfos().Count)

        SaveHistory(50)
        XmlUtils.SetMailSetupInfo(New GetterMiniLoto.GL.MailSetupInfo With {.Smtp = CGLSecurityUtil.Encrypt("localhost"), .Port = 25})
        XmlUtils.GetInstance().SerializeClass2()
        Restart()
        Dim title As String = Nothing
        Dim ui2 = Ui.Run(Sub(u)
                             u.OnShown(Of FrmMain)(Sub(f)
                                                       title = f.Text
                                                       f.mnuEnd.PerformClick()
                                                   End Sub)
                             FrmMain.Main()
                         End Sub)
        Assert.Empty(ui2.Messages)
        Assert.Equal("Getter Mini LOTO - MINI LOTOズバリ5点予想", title)
        Assert.Equal(50, XmlUtils.GetHistoryInfos().Count)
        Assert.Equal("localhost", CGLSecurityUtil.Decrypt(XmlUtils.GetMailSetupInfo().Smtp))
        Assert.Equal(25, XmlUtils.GetMailSetupInfo().Port)
    End Sub
End Class
