' Test helper: answers the modal boxes that the program opens while a test drives it.
Imports System.Reflection

Friend Module Ui

    ''' <summary>Every box answered during the last Run: its title, then its message for a MsgBox.</summary>
    Friend ReadOnly Seen As New List(Of String)

    ''' <summary>Runs action; each modal box that opens meanwhile gets the next answer, in order.</summary>
    Friend Sub Run(ByVal action As Action, ParamArray ByVal answers() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Seen.Clear()
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms
                        If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                            answered.Add(f)
                            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                            Seen.Add(f.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(f))))
                            If queue.Count = 0 Then Throw New InvalidOperationException("unexpected box: " & Seen(Seen.Count - 1))
                            queue.Dequeue()(f)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Assert.Empty(queue)
    End Sub

    ''' <summary>An answer that closes the box with this result (a MsgBox button, or OK/Cancel).</summary>
    Friend Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function
End Module
