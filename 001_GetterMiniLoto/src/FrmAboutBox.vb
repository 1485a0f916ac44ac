' Fills the About box from the assembly's application info on load, falling back to the assembly
' file name when no title is set.
Public NotInheritable Partial Class FrmAboutBox
    Private Sub FrmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' タイトルにアセンブリのタイトルを入れます
        If My.Application.Info.Title <> "" Then
            Me.Text = String.Format("{0} のバージョン情報", My.Application.Info.Title)
        Else
            Me.Text = String.Format("{0} のバージョン情報", System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName))
        End If
        ' オリジナルのアセンブリ情報を書式設定します
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' Shows the full four-part version number after a 'ver.' prefix.
        Me.LabelVersion.Text = String.Format("ver. {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub


    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
