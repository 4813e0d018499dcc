Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the tests' work on one UI thread that owns the default instance My.Forms.Form1, as the
''' program runs it. Message boxes that the work opens are answered, and their texts kept.
''' </summary>
Module Ui
    Public Messages As New List(Of String)
    Private UiThread As Thread
    Private Failure As Exception

    ''' <summary>
    ''' My.Forms keeps its default instances per thread: this is the UI thread's Form1.
    ''' </summary>
    Public Main As Form1

    ''' <summary>
    ''' Runs work on the UI thread and waits for it. Each dialog that shows, other than a message
    ''' box, is handed to onDialog at every tick of the answering timer.
    ''' </summary>
    Sub Run(ByVal work As Action, Optional ByVal onDialog As Action(Of Form) = Nothing, Optional ByVal seconds As Integer = 60)
        If UiThread Is Nothing OrElse Not UiThread.IsAlive Then
            Dim Shown As New ManualResetEvent(False)
            UiThread = New Thread(Sub()
                                      Main = SMP328U04.My.MyProject.Forms.Form1
                                      AddHandler Application.ThreadException, Sub(s, e) Failure = e.Exception
                                      AddHandler Main.Shown, Sub() Shown.Set()
                                      Application.Run(Main)
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            Shown.WaitOne()
        End If
        Messages.Clear()
        Failure = Nothing
        Dim Done As New ManualResetEvent(False)
        Main.BeginInvoke(New MethodInvoker(Sub()
                                               Dim Answer As New System.Windows.Forms.Timer With {.Interval = 50}
                                               AddHandler Answer.Tick, Sub() Answer_Open(onDialog)
                                               Answer.Start()
                                               Try
                                                   work()
                                               Catch ex As Exception
                                                   Failure = ex
                                               End Try
                                               Answer.Dispose()
                                               Done.Set()
                                           End Sub))
        Assert.True(Done.WaitOne(seconds * 1000), "the work on the UI thread did not end")
        If Failure IsNot Nothing Then Throw New Exception("on the UI thread: " & Failure.Message, Failure)
    End Sub

    Private Sub Answer_Open(ByVal onDialog As Action(Of Form))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.Close()
            ElseIf f IsNot Main AndAlso f.Visible AndAlso onDialog IsNot Nothing Then
                onDialog(f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On method, as Windows Forms does.
    ''' </summary>
    Sub Raise(ByVal control As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        control.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Waits for the UI thread to end, as it does when Form1 closes.
    ''' </summary>
    Function Ended() As Boolean
        Return UiThread.Join(10000)
    End Function
End Module
