''' <summary>
''' Answers the modal dialogs the code opens, as a user would: a timer on the UI thread waits for
''' the first open form the test is looking for and hands it over.
''' </summary>
Public Module Dialogs
    Public Sub Answer(Of T As Form)(answer As Action(Of T))
        AnswerWhere(Function(f) TypeOf f Is T, Sub(f) answer(DirectCast(f, T)))
    End Sub

    ''' <summary>Closes the next message box with the given button and keeps its text and caption.</summary>
    Public Sub AnswerMessage(result As DialogResult, Optional seen As List(Of String) = Nothing)
        AnswerWhere(Function(f) f.GetType().Name = "MessageBoxForm",
                    Sub(f)
                        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        If seen IsNot Nothing Then seen.Add(f.Text & "|" & CStr(text?.GetValue(f)))
                        f.DialogResult = result
                    End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next message boxes one after another with the given buttons and keeps their
    ''' "caption|text". Stop the returned timer when the click is over, so a box the code did not
    ''' show is never answered later.
    ''' </summary>
    Public Function AnswerMessages(seen As List(Of String), ParamArray results As DialogResult()) As Timer
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(f))
                                   If box Is Nothing Then Return
                                   answered.Add(box)
                                   Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   seen.Add(box.Text & "|" & CStr(text?.GetValue(box)))
                                   box.DialogResult = results(Math.Min(answered.Count, results.Length) - 1)
                                   If answered.Count = results.Length Then timer.Stop()
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>Closes the next modal window that opens (a report dialog, a message box) and notes its caption.</summary>
    Public Sub CloseEveryDialog(seen As List(Of String))
        AnswerWhere(Function(f) f.Modal, Sub(f)
                                             seen.Add(f.Text)
                                             f.DialogResult = DialogResult.Cancel
                                         End Sub)
    End Sub

    Private Sub AnswerWhere(match As Func(Of Form, Boolean), answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim found = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                                   If found IsNot Nothing Then
                                       timer.Stop()
                                       answer(found)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Lets queued window messages and awaited calls run until the condition holds.</summary>
    Public Function WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function
End Module
