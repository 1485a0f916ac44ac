' Wait dialog that shows elapsed time as hh:mm:ss, refreshed by tmSimulate, which both
' constructors enable. WatchStart must run before the first tick, because the tick handler reads
' swRapTime, which is Nothing until then.
Imports log4net

Public Class SimulateWaitDlg
    Inherits WaitDialogBase

    Private ReadOnly logger As ILog = LogManager.GetLogger( _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private swRapTime As System.Diagnostics.Stopwatch

    Public dTotalTime As Date

    Public Sub New()
        InitializeComponent()
        Me.tmSimulate.Enabled = True
    End Sub

    Public Sub New(ByVal OwnerForm As Form, ByVal CaptionStr As String)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.OwnerForm = OwnerForm
        Me.Text = CaptionStr
        Me.tmSimulate.Enabled = True
    End Sub

    Private Sub tmSimulate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmSimulate.Tick
        Dim time As TimeSpan = swRapTime.Elapsed
        ' Hours is only the hour component, so the display starts again from zero after 24 hours.
        Me.lblPastTime.Text = String.Format("{0:00}:{1:00}:{2:00}", time.Hours, time.Minutes, time.Seconds)
    End Sub
    Public Sub WatchStart()
        swRapTime = System.Diagnostics.Stopwatch.StartNew()
        swRapTime.Start()
    End Sub
    Public Sub WatchStop()
        ' Reset already stops the stopwatch and zeroes it, so the next tick shows 00:00:00.
        swRapTime.Reset()
        swRapTime.Stop()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
