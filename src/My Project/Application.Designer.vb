Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Peachtree.Exp_Peachtree
        End Sub
    End Class
End Namespace
