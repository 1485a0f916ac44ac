Imports GLLib

''' <summary>
''' Groups shared numeric constants as Const members, so each use is fixed when this assembly is
''' built, and Friend keeps them visible only inside this assembly.
''' </summary>
Friend Class Constant

    Public Const G_LOTO6_NUMBER As Short = 31
    Public Const M_LOTO6_CHAINS As Short = 5
    Public Const M_LOTO6_NOHIT_CNT As Short = 10
    Public Const M_LOTO6_ADJUST As Double = 0.5
End Class

Namespace GL.DataUtils
''' <summary>
''' Wraps state held in shared fields, so every XmlUtils object sees the same history collection and
''' mail setup; disposing any instance disposes the shared collection that GetHistoryInfos hands to
''' all callers.
''' </summary>
Public Class XmlUtils
    Implements IDisposable

    Public Sub Dispose() Implements System.IDisposable.Dispose
        _colHistInfo_instance.Dispose()
    End Sub

    ''' <summary>
    ''' Shared field initializers run once for the type, so GetInstance always returns this one
    ''' object.
    ''' </summary>
    Private Shared _instance As New XmlUtils()
    ''' <summary>
    ''' DeserializeClass replaces this reference, so a collection obtained earlier from
    ''' GetHistoryInfos keeps pointing to the old object rather than the loaded one.
    ''' </summary>
    Private Shared _colHistInfo_instance As New GL.DataUtils.HistoryInfos()
    Private Shared _mailSetup_instance As New GL.MailSetupInfo()

    Public Shared Function GetInstance() As XmlUtils
        Return _instance
    End Function

    Public Shared Function GetHistoryInfos() As GL.DataUtils.HistoryInfos
        Return _colHistInfo_instance
    End Function

    Public Shared Function GetMailSetupInfo() As GL.MailSetupInfo
        Return _mailSetup_instance
    End Function

    ''' <summary>
    ''' ByRef is only read here: the caller's variable is never reassigned, and the stored object is
    ''' what SerializeClass2 later writes out.
    ''' </summary>
    Public Shared Sub SetMailSetupInfo(ByRef pMailSetupInfo As GL.MailSetupInfo)
        _mailSetup_instance = pMailSetupInfo
    End Sub

    ''' <summary>
    ''' Reads Loto6_b.csv from the application directory and appends one HistoryInfo per data row to
    ''' the given collection, using the column order stage, lottery day, five main numbers and bonus
    ''' number; for example the row 12,x,1,5,9,20,31,7 gives Stage 12, MainNum1 to MainNum5 of 1, 5,
    ''' 9, 20 and 31, and BonusNum 7.
    ''' </summary>
    Public Sub TestMethod1(ByRef pCHistoryInfos As GL.DataUtils.HistoryInfos)

        Dim histInfo As GL.DataUtils.HistoryInfo
        Dim hists As GL.DataUtils.HistoryInfos

        Dim parser As FileIO.TextFieldParser = Nothing
        Try
            hists = pCHistoryInfos
            parser = FileIO.FileSystem.OpenTextFieldParser(My.Application.Info.DirectoryPath & "\Loto6_b.csv", New String() {","})
            While Not parser.EndOfData
                Dim Column As String() = parser.ReadFields()
                ' Rows whose first field starts with a semicolon are skipped as comments; an empty
                ' first field makes Substring throw, and non-numeric number fields make CType
                ' throw.
                If Not ";".Equals(Column(0).Substring(0, 1)) Then
                    histInfo = New GL.DataUtils.HistoryInfo()
                    histInfo.Stage = CType(Column(0), Integer)
                    histInfo.LotteryDay = Column(1)
                    histInfo.MainNum1 = CType(Column(2), Short)
                    histInfo.MainNum2 = CType(Column(3), Short)
                    histInfo.MainNum3 = CType(Column(4), Short)
                    histInfo.MainNum4 = CType(Column(5), Short)
                    histInfo.MainNum5 = CType(Column(6), Short)
                    histInfo.BonusNum = CType(Column(7), Short)

                    hists.Add(histInfo)
                    histInfo.Dispose()
                End If
            End While
            parser.Close()
        Catch ex As Exception
            ' Throw without an argument rethrows with the original stack trace, and the Finally
            ' block still disposes the parser.
            Throw
        Finally
            If parser IsNot Nothing Then
                parser.Dispose()
            End If
        End Try
        ' hists is the same reference that came in, so the rows were added in place and this
        ' assignment does not change the caller's variable.
        pCHistoryInfos = hists
    End Sub

    ' シリアライズの実行
    Public Sub SerializeClass()
        ' Writes the shared history collection as XML to the file named by the DataFileName
        ' resource; FileMode.Create truncates any existing file.
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(GL.DataUtils.HistoryInfos))
        Using stream As New System.IO.FileStream(My.Resources.DataFileName, System.IO.FileMode.Create)
            serializer.Serialize(stream, _colHistInfo_instance)
            stream.Close()
        End Using
    End Sub


    ' デシリアライズの実行
    Public Sub DeserializeClass()
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(GL.DataUtils.HistoryInfos))
        ' FileMode.Open throws if the file does not exist, leaving the shared collection
        ' unchanged.
        Using stream As New System.IO.FileStream(My.Resources.DataFileName, System.IO.FileMode.Open)
            _colHistInfo_instance = CType(serializer.Deserialize(stream), GL.DataUtils.HistoryInfos)
        End Using
    End Sub
    ' シリアライズの実行
    Public Sub SerializeClass2()
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(GL.MailSetupInfo))
        ' Same pattern as SerializeClass, but for the shared mail setup written to the
        ' MailSetupFileName resource.
        Using stream As New System.IO.FileStream(My.Resources.MailSetupFileName, System.IO.FileMode.Create)
            serializer.Serialize(stream, _mailSetup_instance)
            stream.Close()
        End Using
    End Sub


    ' デシリアライズの実行
    Public Sub DeserializeClass2()
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(GL.MailSetupInfo))
        Using stream As New System.IO.FileStream(My.Resources.MailSetupFileName, System.IO.FileMode.Open)
            _mailSetup_instance = CType(serializer.Deserialize(stream), GL.MailSetupInfo)
        End Using
    End Sub
End Class
End Namespace
Namespace GL.DataUtils
Public Class CGLHttpUtil
    Inherits GLHttpComm

    ''' <summary>
    ''' Strips labels and markup from the block that IdentifyHits returns, leaving one value per
    ''' line; for example a stage written as 第12回 becomes 12, the year and month characters become
    ''' slashes, and the day character disappears.
    ''' </summary>
    Public Function Parse(ByVal HtmlContent As String) As String
        Dim Source As String = IdentifyHits(HtmlContent)
        Source = Source.Replace("第", "")
        Source = Source.Replace("<br/>", "")
        Source = Source.Replace("<br />", "")
        Source = Source.Replace("年", "/")
        Source = Source.Replace("月", "/")
        Source = Source.Replace("日", "")
        Source = Source.Replace("回", "")
        ' Row labels are removed together with their line break so that they leave no empty lines
        ' in the value list.
        Source = Source.Replace("別" & vbCrLf, "")
        Source = Source.Replace("抽せん" & vbCrLf, "")
        Source = Source.Replace("1等" & vbCrLf, "")
        Source = Source.Replace("2等" & vbCrLf, "")
        Source = Source.Replace("3等" & vbCrLf, "")
        Source = Source.Replace("4等" & vbCrLf, "")
        Source = Source.Replace("5等" & vbCrLf, "")
        Source = Source.Replace("<span class=""fc006633"">", "")
        ' After this last replacement the final two characters, taken to be the trailing CRLF, are
        ' dropped; a result shorter than two characters makes Substring throw.
        Source = Source.Replace("</span>", "")

        ' 最後のvbCrLfをリモートする
        Source = Source.Substring(0, Source.Length - 2)
        Return Source

    End Function

    ''' <summary>
    ''' Same cleanup as Parse, but it reads from IdentifyHits2 and also removes parentheses, so a
    ''' bonus number shown as (7) becomes 7.
    ''' </summary>
    Public Function Parse2(ByVal HtmlContent As String) As String
        Dim Source As String = IdentifyHits2(HtmlContent)
        Source = Source.Replace("第", "")
        Source = Source.Replace("<br/>", "")
        Source = Source.Replace("<br />", "")
        Source = Source.Replace("年", "/")
        Source = Source.Replace("月", "/")
        Source = Source.Replace("日", "")
        Source = Source.Replace("回", "")
        Source = Source.Replace("別" & vbCrLf, "")
        Source = Source.Replace("抽せん" & vbCrLf, "")
        Source = Source.Replace("1等" & vbCrLf, "")
        Source = Source.Replace("2等" & vbCrLf, "")
        Source = Source.Replace("3等" & vbCrLf, "")
        Source = Source.Replace("4等" & vbCrLf, "")
        Source = Source.Replace("5等" & vbCrLf, "")
        Source = Source.Replace("(", "")
        Source = Source.Replace(")", "")
        Source = Source.Replace("<span class=""fc006633"">", "")
        Source = Source.Replace("</span>", "")

        ' 最後のvbCrLfをリモートする
        Source = Source.Substring(0, Source.Length - 2)
        Return Source
    End Function

    Public Sub SetHistoryInfo(ByVal ParseStr As String, ByRef HistInfos As GL.DataUtils.HistoryInfos)
        Dim histInfo As GL.DataUtils.HistoryInfo
        ' CChar keeps only the first character of vbCrLf, the carriage return, so every element
        ' after the first begins with a line feed; numeric conversion accepts that leading
        ' whitespace, and LotteryDay keeps it.
        Dim values As String() = ParseStr.Split(CChar(vbCrLf))

        Dim i As Integer = 0
        ' Consumes values in groups of eight in the Parse order; with 16 values i takes 0 and 8
        ' and then stops at 16, while a count that is not a multiple of eight throws
        ' IndexOutOfRangeException on the last partial group.
        While i <= values.GetUpperBound(0)

            histInfo = New GL.DataUtils.HistoryInfo()
            histInfo.Stage = CType(values(i), Integer)
            histInfo.LotteryDay = values(i + 1)
            histInfo.MainNum1 = CType(values(i + 2), Short)
            histInfo.MainNum2 = CType(values(i + 3), Short)
            histInfo.MainNum3 = CType(values(i + 4), Short)
            histInfo.MainNum4 = CType(values(i + 5), Short)
            histInfo.MainNum5 = CType(values(i + 6), Short)
            histInfo.BonusNum = CType(values(i + 7).Replace("(", "").Replace(")", ""), Short)
            Try
                ' The code relies on the lookup by stage text throwing ArgumentException for an
                ' unknown stage, and only then adds the record; if the lookup returns, that stage
                ' is already present and the new record is dropped instead of replacing it.
                Dim data As Boolean = HistInfos(histInfo.Stage.ToString()) Is Nothing
            Catch ex As ArgumentException
                HistInfos.Add(histInfo)
            End Try

            histInfo.Dispose()
            i = i + 8
        End While
    End Sub


End Class
End Namespace
Namespace GL.DataUtils
''' <summary>
''' Edits appSettings entries in GetterLoto.exe.config beside the executing assembly by loading and
''' saving the XML directly.
''' </summary>
Public Class CGLConfigUtil

    Public Sub SaveConfig(ByVal pKey As String, ByVal pValue As String)
        Dim configFile As String

        ' App.config ファイルのパスを取得
        Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
        configFile = System.IO.Path.GetDirectoryName( _
            asm.Location) + "\GetterLoto.exe.config"

        ' App.config ファイルを読み込む
        Dim xmlDoc As New System.Xml.XmlDocument
        ' With no resolver, loading does not fetch external DTDs or entities.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(configFile)

        ' 開いた appSettings 要素の下にある add要素 を順番に列挙する
        Dim node As System.Xml.XmlNode
        ' Missing configuration or appSettings elements make the indexer return Nothing and the
        ' loop throw; an add element without a key attribute also throws; comment nodes fail the
        ' Name check. Every matching entry is updated, an absent key adds nothing, and the file is
        ' still rewritten.
        For Each node In xmlDoc("configuration")("appSettings")
            ' キー指定
            If node.Name = "add" AndAlso _
                node.Attributes.GetNamedItem("key").Value = pKey Then
                node.Attributes.GetNamedItem("value").Value = pValue
            End If
        Next

        ' App.config を上書き保存
        xmlDoc.Save(configFile)
    End Sub

    ''' <summary>
    ''' Returns the first matching value, or an empty string when the key is absent, which looks the
    ''' same as a stored empty value.
    ''' </summary>
    Public Function LoadConfig(ByVal pKey As String) As String
        Dim strReturn As String = ""
        Dim configFile As String

        ' App.configファイルのパスを取得
        Dim asm As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
        configFile = System.IO.Path.GetDirectoryName( _
            asm.Location) + "\GetterLoto.exe.config"

        ' App.config ファイルを読み込む
        Dim xmlDoc As New System.Xml.XmlDocument
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(configFile)

        ' 開いた appSettings 要素の下にある add要素 を順番に列挙する
        Dim node As System.Xml.XmlNode
        For Each node In xmlDoc("configuration")("appSettings")
            ' キー指定
            If node.Name = "add" AndAlso _
                node.Attributes.GetNamedItem("key").Value = pKey Then
                strReturn = node.Attributes.GetNamedItem("value").Value
                Exit For
            End If
        Next

        Return strReturn
    End Function
End Class
''' <summary>
''' Encrypts with TripleDES using the fixed key and IV and the provider's default mode and padding,
''' then writes the ciphertext as lowercase hex; Decrypt reverses each step. Text is encoded as
''' ASCII, so non-ASCII characters do not survive a round trip.
''' </summary>
Public Class CGLSecurityUtil
    ' TripleDES の Key と IV
    ' Key は 24 bytes, IV は 8 bytes で固定
    Private Shared sKey As String = "PLACEHOLDER-KEY-24-BYTES"
    Private Shared sVec As String = "12345678"

    ''' <summary>
    ''' An empty string returns empty; Nothing is not equal to "" and goes on to the encoding step.
    ''' </summary>
    Public Shared Function Encrypt(ByVal originalStr As String) As String
        Dim strReturn As String

        ' 文字列が空の場合は、長さ 0 の文字列を返す
        If "".Equals(originalStr) Then
            strReturn = "" : GoTo END_EncryptStr
        End If

        ' 文字列を暗号化して返す
        Dim key As Byte() = System.Text.Encoding.ASCII.GetBytes(sKey)
        Dim iv As Byte() = System.Text.Encoding.ASCII.GetBytes(sVec)

        '文字列をbyte型配列に変換する
        Dim strBytes As Byte() = _
            System.Text.Encoding.ASCII.GetBytes(originalStr)

        'TripleDESCryptoServiceProviderオブジェクトの作成
        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        '共有鍵と初期化ベクタを設定
        des.Key = key
        des.IV = iv

        '暗号化するためのオブジェクトを作成
        Dim encStream As _
            System.Security.Cryptography.CryptoStream
        Dim encryptor As System.Security.Cryptography.ICryptoTransform
        encryptor = des.CreateEncryptor()
        Dim ms As New System.IO.MemoryStream
        encStream = New System.Security.Cryptography.CryptoStream( _
            ms, _
            encryptor, _
            System.Security.Cryptography.CryptoStreamMode.Write)
        encStream.Write(strBytes, 0, strBytes.Length)
        ' Closing flushes the final padded block into ms, so ToArray must come after Close; a
        ' 5-byte input pads to 8 bytes (16 hex characters), and an 8-byte input gains a full extra
        ' block (32 characters).
        encStream.Close()
        '暗号化されたデータを取得
        Dim encValue As Byte() = ms.ToArray()
        ms.Close()

        Dim sb As New System.Text.StringBuilder
        Dim b As Byte
        For Each b In encValue
            ' x2 gives exactly two hex digits per byte, which is the pairing that Decrypt's parse
            ' loop expects.
            sb.Append(b.ToString("x2"))
        Next
        strReturn = sb.ToString()

END_EncryptStr:
        Return strReturn
    End Function

    Public Shared Function Decrypt(ByVal ecytStr As String) As String
        Dim strReturn As String

        ' 文字列が空の場合は、長さ 0 の文字列を返す
        If "".Equals(ecytStr) Then
            strReturn = "" : GoTo END_DecryptStr
        End If

        ' 文字列を復号化して返す()

        'キーとIV
        Dim key As Byte() = System.Text.Encoding.ASCII.GetBytes(sKey)
        Dim iv As Byte() = System.Text.Encoding.ASCII.GetBytes(sVec)

        '文字列をbyte型配列に変換する
        Dim len As Integer = CInt(ecytStr.Length / 2)
        ' CInt rounds halves to even, so a 5-character input gives len 2 and ignores the last
        ' character, while a 7-character input gives len 4 and the last Substring throws.
        Dim bin As Byte() = New Byte(len - 1) {}
        For i As Integer = 0 To len - 1
            Dim s As String = ecytStr.Substring(i * 2, 2)
            ' AllowHexSpecifier accepts upper and lower case digits without a 0x prefix; any other
            ' characters throw FormatException.
            bin(i) = Byte.Parse(s, _
                System.Globalization.NumberStyles.AllowHexSpecifier)
        Next

        'TripleDESCryptoServiceProviderオブジェクトの作成
        Dim des As _
            New System.Security.Cryptography.TripleDESCryptoServiceProvider
        '共有鍵と初期化ベクタを設定
        des.Key = key
        des.IV = iv

        Dim decryptor As System.Security.Cryptography.ICryptoTransform
        Dim encStream As _
            System.Security.Cryptography.CryptoStream
        decryptor = des.CreateDecryptor()
        Dim msDec As New System.IO.MemoryStream
        encStream = New System.Security.Cryptography.CryptoStream( _
            msDec, _
            decryptor, _
            System.Security.Cryptography.CryptoStreamMode.Write)
        encStream.Write(bin, 0, bin.Length)
        ' Closing processes the final block and removes padding; a wrong key or damaged input
        ' usually throws CryptographicException here.
        encStream.Close()

        ' Decoding as ASCII mirrors the encoding Encrypt used.
        Dim decValue As Byte() = msDec.ToArray()
        msDec.Close()

        'byte型配列を文字列に変換する
        strReturn = _
            System.Text.Encoding.ASCII.GetString(decValue)

END_DecryptStr:
        Return strReturn
    End Function

End Class
End Namespace
