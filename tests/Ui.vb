Imports System.Threading

''' <summary>
''' Runs a test's steps on a thread of their own, as Windows Forms wants, and answers what the
''' program shows modally: every message box is read and closed, and each dialog a test waits for
''' is handed to the test's own code, so that nothing is left open.
''' </summary>
Friend Class Ui
    ''' <summary>The texts of the message boxes that were closed, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly mPending As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly mDispatched As New HashSet(Of Form)
    Private mFailure As Exception

    ''' <summary>The next time a form of type T shows, act runs on it, once.</summary>
    Public Sub OnShown(Of T As Form)(ByVal act As Action(Of T))
        mPending.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(CType(f, T))))
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible Or mDispatched.Contains(f) Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                f.Close()
            ElseIf mPending.Count > 0 AndAlso mPending.Peek().Key.IsInstanceOfType(f) Then
                Dim act = mPending.Dequeue().Value
                mDispatched.Add(f)
                AddHandler f.VisibleChanged, Sub() If Not f.Visible Then mDispatched.Remove(f)
                ' Run from the message queue, so that a box the action opens is answered too.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        act(f)
                                                    Catch ex As Exception
                                                        mFailure = If(mFailure, ex)
                                                        f.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub

    Public Shared Function Run(ByVal steps As Action(Of Ui)) As Ui
        Dim ui As New Ui
        Dim worker As New Thread(Sub()
                                     Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler timer.Tick, AddressOf ui.Answer
                                     timer.Start()
                                     Try
                                         steps(ui)
                                     Catch ex As Exception
                                         ui.mFailure = If(ui.mFailure, ex)
                                     Finally
                                         timer.Dispose()
                                         ' The program's dialogs stay as hidden default instances: dispose them here, as
                                         ' Mono's finalizer would otherwise lay them out on its own thread.
                                         Dim defaults = GetterMiniLoto.My.MyProject.Forms
                                         Dim hidden = defaults.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Select(Function(field) field.GetValue(defaults))
                                         For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat(hidden.OfType(Of Form)()).ToArray()
                                             f.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("the steps did not end")
        ' libgdiplus is not safe across threads: let the finalizers free the fonts and images of
        ' these steps now, before the next steps draw.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If ui.mFailure IsNot Nothing Then Throw New Exception(ui.mFailure.ToString(), ui.mFailure)
        Return ui
    End Function
End Class
