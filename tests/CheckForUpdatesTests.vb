Imports System.IO
Imports Xunit

Public Class CheckForUpdatesTests
    'The window looks for the updater in its program folder, which in the test host is the host's own. So this
    'test runs the window in a process of its own from this test folder (Main below), where the build puts the
    'updater, and presses Check for Updates there twice.
    <Fact>
    Public Sub CheckForUpdatesStartsTheUpdaterWithCheckNowAndThenBringsTheRunningOneForward()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-04", "INSERT INTO tblSystem VALUES ('2024-03-04', '2024-03-17');")
        Using run As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Peachtree.Tests.exe") & """") With {.UseShellExecute = False})
            Assert.True(run.WaitForExit(60000))
        End Using

        Dim updaters() As Process = Process.GetProcessesByName("Exp_Peachtree_Updater")
        Try
            Assert.Single(updaters)
            Assert.Equal("/checknow", File.ReadAllText($"/proc/{updaters(0).Id}/cmdline").Split(ChrW(0))(1))
        Finally
            For Each updater As Process In updaters
                updater.Kill()
                updater.WaitForExit(5000)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CheckForUpdatesSaysWhenTheUpdaterCannotBeStarted()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-04", "INSERT INTO tblSystem VALUES ('2024-03-04', '2024-03-17');")

        Using form As New Exp_Peachtree
            form.Show()
            Dim shown As List(Of String) = Messages.Answer(AddressOf form.btnUpdates.PerformClick)
            Assert.Equal(2, shown.Count)
            Assert.Equal("Failed to launch Peachtree Updater." & vbCrLf & vbCrLf &
                         "Check to make sure that Peachtree Updater is installed on this computer.", shown(1))
        End Using
    End Sub

    'The window as the program starts it, with Check for Updates pressed twice.
    Public Shared Sub Main()
        Using form As New Exp_Peachtree
            form.Show()
            form.btnUpdates.PerformClick()
            form.btnUpdates.PerformClick()
        End Using
    End Sub
End Class
