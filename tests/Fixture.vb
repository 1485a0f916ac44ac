Imports System.IO
Imports System.Net.Sockets
Imports System.Xml.Serialization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Working folders, saved histories and the main window that the tests run the program with.
''' </summary>
Friend Module Fixture
    Public ReadOnly StubsFolder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    ''' <summary>A fresh working folder, made current, with the program's state as at a new start.</summary>
    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "GetterMiniLotoTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Restart()
        Return folder
    End Function

    ''' <summary>Empties the shared history and mail settings, which a new process starts without.</summary>
    Public Sub Restart()
        GetType(XmlUtils).GetField("_colHistInfo_instance", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, New HistoryInfos)
        XmlUtils.SetMailSetupInfo(New GetterMiniLoto.GL.MailSetupInfo)
    End Sub

    ''' <summary>Draws 1 to count, weekly, with numbers from a fixed seed.</summary>
    Public Function MakeHistory(ByVal count As Integer) As HistoryInfos
        Dim rnd As New Random(count)
        Dim hists As New HistoryInfos
        For stage = 1 To count
            Dim nums = Enumerable.Range(1, 31).OrderBy(Function(n) rnd.Next()).Take(6).ToArray()
            Dim main = nums.Take(5).OrderBy(Function(n) n).ToArray()
            hists.Add(New HistoryInfo With {.Stage = stage, .LotteryDay = New Date(2000, 1, 4).AddDays(7 * (stage - 1)).ToString("yyyy/MM/dd"),
                      .MainNum1 = main(0), .MainNum2 = main(1), .MainNum3 = main(2), .MainNum4 = main(3), .MainNum5 = main(4), .BonusNum = nums(5)})
        Next
        Return hists
    End Function

    ''' <summary>Writes draws 1 to count as the saved history file, as DownLoadDlg writes it.</summary>
    Public Function SaveHistory(ByVal count As Integer) As HistoryInfos
        Dim hists = MakeHistory(count)
        Using stream As New FileStream(GetterMiniLoto.My.Resources.DataFileName, FileMode.Create)
            Call New XmlSerializer(GetType(HistoryInfos)).Serialize(stream, hists)
        End Using
        Return hists
    End Function

    Public Function Numbers(ByVal hist As HistoryInfo) As String
        Return String.Join(",", hist.MainNum1, hist.MainNum2, hist.MainNum3, hist.MainNum4, hist.MainNum5, hist.BonusNum)
    End Function

    ''' <summary>The main window as the program opens it, shown on the test's thread.</summary>
    Public Function StartMain() As FrmMain
        Dim main = GetterMiniLoto.My.MyProject.Forms.FrmMain
        main.Show()
        Return main
    End Function
End Module

''' <summary>A stand-in from stubs/, running in a process of its own until disposed.</summary>
Friend Class StandIn
    Implements IDisposable
    Private ReadOnly mProcess As Process

    Public Sub New(ByVal script As String, ByVal arguments As String, ByVal port As Integer)
        mProcess = Process.Start(New ProcessStartInfo("/usr/bin/python3", """" & Path.Combine(StubsFolder, script) & """ " & arguments) With {.UseShellExecute = False})
        Dim limit = Date.Now.AddSeconds(20)
        Do
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As SocketException When Date.Now < limit
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mProcess.Kill()
        mProcess.WaitForExit()
    End Sub
End Class
