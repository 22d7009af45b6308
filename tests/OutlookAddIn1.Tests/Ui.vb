Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs test bodies on one UI thread with a message loop, as the host runs, and answers the modal
''' dialogs and message boxes they open, in the order the test expects them.
''' </summary>
Public Module UI
    Private Class [Step]
        Public Matches As Func(Of Form, Boolean)
        Public Answer As Action(Of Form)
    End Class

    Private ReadOnly steps As New Queue(Of [Step])
    Private ReadOnly handled As New HashSet(Of Form)
    Private ReadOnly invoker As New Lazy(Of Control)(AddressOf StartThread)
    Private waitingSince As Date = Date.MaxValue
    Private answerFailure As Exception
    ''' <summary>The text of each message box shown, in order; an unexpected one is marked so.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private Function StartThread() As Control
        Dim ready As New ManualResetEvent(False)
        Dim control As Control = Nothing
        Dim thread As New Thread(Sub()
                                     control = New Control()
                                     control.CreateControl()
                                     Dim unused = control.Handle
                                     Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                                     AddHandler timer.Tick, AddressOf Tick
                                     timer.Start()
                                     ready.Set()
                                     Application.Run()
                                 End Sub) With {.IsBackground = True}
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
        Return control
    End Function

    ''' <summary>Runs the action on the UI thread; then every expected dialog must have come.</summary>
    Public Sub Run(action As Action)
        Dim failure As Exception = Nothing
        invoker.Value.Invoke(Sub()
                                 steps.Clear()
                                 Messages.Clear()
                                 answerFailure = Nothing
                                 Try
                                     action()
                                     Assert.True(steps.Count = 0, steps.Count & " expected dialogs did not come; messages: " & String.Join(" | ", Messages))
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                                 ' A failed answer is the cause of whatever failed after it.
                                 If answerFailure IsNot Nothing Then failure = answerFailure
                             End Sub)
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Answers the next dialog of type T.</summary>
    Public Sub Expect(Of T As Form)(answer As Action(Of T))
        steps.Enqueue(New [Step] With {.Matches = Function(f) TypeOf f Is T, .Answer = Sub(f) answer(CType(f, T))})
    End Sub

    ''' <summary>Answers the next message box with the given result.</summary>
    Public Sub ExpectMessage(Optional result As DialogResult = DialogResult.OK)
        steps.Enqueue(New [Step] With {.Matches = AddressOf IsMessageBox, .Answer = Sub(f) CloseMessageBox(f, result)})
    End Sub

    Private Function IsMessageBox(form As Form) As Boolean
        Return form.GetType().Name = "MessageBoxForm"
    End Function

    Private Sub CloseMessageBox(form As Form, result As DialogResult)
        Messages.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
        form.DialogResult = result
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso Not handled.Contains(f)).ToList()
        If open.Count = 0 Then
            waitingSince = Date.MaxValue
            Return
        End If
        Dim form As Form = open.Last()
        If steps.Count > 0 AndAlso steps.Peek().Matches(form) Then
            Dim nextStep = steps.Dequeue()
            handled.Add(form)
            waitingSince = Date.MaxValue
            ' Once its answer has run, a dialog that stays open can take the next step.
            ' A failed answer closes its dialog, so that the test fails instead of hanging.
            form.BeginInvoke(Sub()
                                 Try
                                     nextStep.Answer(form)
                                 Catch ex As Exception
                                     If answerFailure Is Nothing Then answerFailure = ex
                                     form.Close()
                                 End Try
                                 handled.Remove(form)
                             End Sub)
        ElseIf waitingSince = Date.MaxValue Then
            waitingSince = Date.Now
        ElseIf Date.Now - waitingSince > TimeSpan.FromSeconds(5) Then
            ' An unexpected dialog is closed so that the test fails instead of hanging.
            handled.Add(form)
            If IsMessageBox(form) Then
                CloseMessageBox(form, DialogResult.Cancel)
                Messages(Messages.Count - 1) = "unexpected: " & Messages.Last()
            Else
                Messages.Add("unexpected: " & form.Text)
                form.Close()
            End If
            waitingSince = Date.MaxValue
        End If
    End Sub
End Module
