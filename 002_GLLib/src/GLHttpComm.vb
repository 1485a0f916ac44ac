' Downloads a web page as UTF-8 text and pulls values out of its HTML with regular expressions.
' GetHtml produces the text that the Identify functions scan. Each Identify function returns one
' captured value per match, each ending in CRLF.
Option Explicit On
Option Strict On

Imports System
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
'''宝くじ情報取得のためWEBからHTMLを取得する機能を提供します。
''' </summary>
Public Class GLHttpComm : Implements IDisposable
    Private wcClient As New WebClient
    ''' <summary>
    ''' Holds the response stream only while GetHtml runs; it is closed in its Finally block.
    ''' </summary>
    Private stHtml As Stream

    Public Sub Dispose() Implements System.IDisposable.Dispose
        wcClient.Dispose()
        MyBase.Finalize()
    End Sub

    ''' <summary>
    '''宝くじのWebサイトからHTMLを取得します。
    ''' </summary>
    Public Function GetHtml(ByVal Uri As String) _
    As String

        Dim srHtml As StreamReader = Nothing
        Dim strHtml As String = ""
        Try
            stHtml = wcClient.OpenRead(Uri)
            srHtml = New StreamReader(stHtml, System.Text.Encoding.GetEncoding("UTF-8"))
            strHtml = srHtml.ReadToEnd()
        Finally
            ' If OpenRead or reading fails, the streams are still closed and the exception still
            ' propagates.
            GetHtml = strHtml
            If Not srHtml Is Nothing Then srHtml.Close()
            If Not stHtml Is Nothing Then stHtml.Close()
        End Try
    End Function

    ''' <summary>
    '''当選日のHTMLから当選日のリンクを取得します。 
    ''' </summary>
    Public Function IdentifyLinks(ByVal HtmlStr As String) As String
        ' Group 1 is the double-quoted href value and is the only part kept, so <a
        ' href="x.html">y</a> yields "x.html" plus CRLF.
        Dim regex1 As New Regex("<A[^>]*?HREF\s*=\s*""([^""]+)""[^>]*?>([\s\S]*?)<\/A>", RegexOptions.IgnoreCase)

        Dim strResult As String = ""
            ' Any matching error is swallowed, and whatever lines have built up so far are
            ' returned.
            Try
                For Each match As Match In regex1.Matches(HtmlStr)
                    strResult = strResult & match.Groups(1).Value & vbCrLf
                Next
            Catch ex As Exception
            End Try
            IdentifyLinks = strResult
    End Function

    ''' <summary>
    '''当選数字のHTMLを解析して数字を取得します。 
    ''' </summary>
    Public Function IdentifyHits(ByVal HtmlStr As String) As String
        ' The bracket list is a set of single characters, not a word, so a cell matches only if
        ' its text has none of them. The closing slash is optional, so the next opening cell tag
        ' can also end a match.
        Dim regex1 As New Regex("<t[dh][^>]*?class\s*=\s*[^>]*?>([^本数字円口キャリーオーバー販売実績額該当なし]*?)<\/*t[dh]>", RegexOptions.IgnoreCase)
        Dim strResult As String = ""
        Try
            For Each match As Match In regex1.Matches(HtmlStr)
                strResult = strResult & match.Groups(1).Value & vbCrLf
            Next
        Catch ex As Exception
        End Try
        IdentifyHits = strResult
    End Function
    Public Function IdentifyHits2(ByVal HtmlStr As String) As String
        ' Requires class="center", and the closing quote may be left out.
        Dim regex1 As New Regex("<t[dh][^>]*?class\s*=\s*""center""*?[^>]*?>([^本数字円口キャリーオーバー販売実績額該当なし]*?)<\/*t[dh]>", RegexOptions.IgnoreCase)
        Dim strResult As String = ""
        Try
            For Each match As Match In regex1.Matches(HtmlStr)
                strResult = strResult & match.Groups(1).Value & vbCrLf
            Next
        Catch ex As Exception
        End Try
        IdentifyHits2 = strResult
    End Function
    Public Function IdentifyHits3(ByVal HtmlStr As String) As String
        ' Leaves the carry-over characters out of the excluded set, so cells holding them can
        ' match here.
        Dim regex1 As New Regex("<t[dh][^>]*?class\s*=\s*[^>]*?>([^本数字円口販売実績額該当なし]*?)<\/*t[dh]>", RegexOptions.IgnoreCase)
        Dim strResult As String = ""
        Try
            For Each match As Match In regex1.Matches(HtmlStr)
                strResult = strResult & match.Groups(1).Value & vbCrLf
            Next
        Catch ex As Exception
        End Try
        IdentifyHits3 = strResult
    End Function
     
End Class
