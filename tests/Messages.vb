Imports System.Windows.Forms
Imports System.Reflection

'Answers the message boxes that a call shows, as a user pressing OK would, and keeps their text.
Public Class Messages
    Public Shared Function Answer(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                        'Mono's message box form gives its text to UI automation through UIAMessage.
                        shown.Add(box.GetType().GetProperty("UIAMessage", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function
End Class
