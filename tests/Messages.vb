Imports System.Windows.Forms
Imports System.Reflection

'Answers the modal dialogs that a call opens, as a user would: the first form hands each one to the answer
'given; the second presses OK on message boxes and keeps their text.
Public Class Messages
    Public Shared Sub Answer(ByVal action As Action, ByVal answer As Action(Of Form))
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                        answer(dialog)
                    Next
                End Sub
            timer.Start()
            action()
        End Using
    End Sub

    Public Shared Function Answer(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Answer(action,
               Sub(box)
                   'Mono's message box form gives its text to UI automation through UIAMessage.
                   shown.Add(box.GetType().GetProperty("UIAMessage", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                   box.Close()
               End Sub)
        Return shown
    End Function
End Class
