'Stand-in for Exp_Peachtree_Updater, the separate program that Check for Updates starts to look for and install
'new versions of the export. It checks nothing: a window that says what it is and shows the arguments it got,
'open until it is closed. The build puts it in the program's folder under "Payroll Export Updaters".
Imports System.Windows.Forms

Module Exp_Peachtree_Updater
    Sub Main(ByVal args() As String)
        Dim window As New Form With {.Text = "Exp_Peachtree_Updater"}
        window.Controls.Add(New Label With {.Dock = DockStyle.Fill,
                                           .Text = "Stand-in for the Peachtree updater." & vbCrLf & "Arguments: " & String.Join(" ", args)})
        Application.Run(window)
    End Sub
End Module
