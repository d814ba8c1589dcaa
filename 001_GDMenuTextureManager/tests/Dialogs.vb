Imports System.Reflection

''' <summary>
''' Under Mono the modal dialogs and message boxes are forms of their own. A timer, started before
''' a click, hands each open dialog to the test's answer and presses its accept button, and answers
''' each message box with its default button after keeping its text, as a user would.
''' </summary>
Public Module Dialogs
    Public ReadOnly Messages As New List(Of String)
    Private Answer As Action(Of Form)
    Private WithEvents Watcher As New Timer With {.Interval = 200}

    ''' <summary>Answer is handed each dialog's form before its accept button is pressed.</summary>
    Public Sub AnswerWith(answer As Action(Of Form))
        Dialogs.Answer = answer
        Watcher.Start()
    End Sub

    ''' <summary>Answers the newest window only, so that a prompt is answered before the dialog behind it.</summary>
    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        Dim open = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(form) form.Visible)
        Dim kind = open?.GetType()
        If kind?.Name = "MessageBoxForm" Then
            Messages.Add(CStr(kind.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open)).Trim())
            open.BeginInvoke(If(open.AcceptButton Is Nothing, New Action(AddressOf open.Close), AddressOf open.AcceptButton.PerformClick))
        ElseIf kind?.Name = "DialogForm" Then
            Answer?.Invoke(open)
            ' Pressed after this tick, so that a prompt it opens is answered by the next.
            open.BeginInvoke(New Action(AddressOf open.AcceptButton.PerformClick))
        End If
    End Sub

    ''' <summary>Lets the form's own timers and events run until the condition holds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline = Date.Now.AddSeconds(10)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
