Imports System.Windows.Forms
Imports System.IO
Imports Xunit

Public Class WindowTests
    ''' <summary>
    ''' Every period here gets the same tblSystem row; these tests look only at the folders, the
    ''' window and the saved definitions.
    ''' </summary>
    Const Period As String = "INSERT INTO tblSystem VALUES ('2024-03-11', '2024-03-24');"

    <Fact>
    Public Sub ChoosingACompanyListsItsPayPeriodsOrNoExtractedPayPeriod()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-02-26", Period)
        data.Extract("Acme Ltd", "2024-03-11", Period)
        data.Extract("Beta Inc", "2024-03-11", Period)
        ' Removing Beta Inc's folder leaves its name in tblCompany with no period folder under it.
        Directory.Delete(Path.Combine(data.Root, "Beta Inc"), True)
        data.Extract("Zeta Co", "2024-03-25", Period)

        Using form As New Exp_Peachtree
            form.Show()
            ' Companies are ordered by name, so index 0 is Acme Ltd and index 1 is Beta Inc.
            form.cboxCompany.SelectedIndex = 0
            Assert.Equal({"2024-02-26", "2024-03-11"}, From item In form.cboxPayPeriods.Items Order By item Select CStr(item))
            Assert.Equal(0, form.cboxPayPeriods.SelectedIndex)

            form.cboxCompany.SelectedIndex = 1
            ' A company with no period folder gets this one item, which is selected as well.
            Assert.Equal({"No Extracted Pay Period"}, form.cboxPayPeriods.Items.Cast(Of String))
            Assert.Equal("No Extracted Pay Period", form.cboxPayPeriods.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseOpensAtTheLocationAndPutsTheChosenFolderIntoIt()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-11", Period)

        Using form As New Exp_Peachtree
            form.Show()
            Dim openedAt As String = Nothing
            Messages.Answer(AddressOf form.BtnBrowse.PerformClick,
                            Sub(dialog)
                                ' The answer runs while the folder dialog is open, so the path
                                ' read here is the one it opened at.
                                openedAt = form.FolderBrowser.SelectedPath
                                form.FolderBrowser.SelectedPath = data.Root
                                ' Pressing OK makes the dialog return the path set just before.
                                dialog.Controls.OfType(Of Button).Single(Function(button) button.Text = "OK").PerformClick()
                            End Sub)

            ' The location starts at the Export folder under the data folder.
            Assert.Equal(Path.Combine(data.Root, "Export"), openedAt)
            Assert.Equal(data.Root, form.TxtFileLocation.Text)
        End Using
    End Sub

    'Close saves the definitions with SetPeachtreeDefinitions and then ends the process, so the test calls that
    'method itself; the next start loads them.
    <Fact>
    Public Sub CloseSavesTheDefinitionsThatTheNextStartRestores()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-11", Period)
        ' The texts go into the boxes in the order the boxes function lists them and are compared
        ' back in that same order.
        Dim texts() As String = {"/exports", "tickets.csv", "SUPER", "R", "O1", "O2", "O3", "V", "H", "S", "P", "C", "B", "J"}
        Dim boxes As Func(Of Exp_Peachtree, TextBox()) =
            Function(form) {form.TxtFileLocation, form.TxtFileName, form.txtCompletedForID, form.TxtRegular, form.TxtOT1, form.TxtOT2, form.txtOT3,
                            form.TxtVac, form.TxtHoliday, form.TxtSick, form.txtPTO, form.txtCompTime, form.txtBereavement, form.txtJury}

        Using form As New Exp_Peachtree
            form.Show()
            For i As Integer = 0 To texts.Length - 1
                boxes(form)(i).Text = texts(i)
            Next
            form.nudTicket.Value = 42
            form.chkUsedInPayroll.Checked = True
            form.chkUsedInSales.Checked = True
            form.rbAdministrative.Checked = True
            ' Writes the definitions to ExportDef/TP_Peachtree.def under the data folder, which
            ' the next window reads when it starts.
            form.SetPeachtreeDefinitions()
        End Using
        Assert.True(File.Exists(Path.Combine(data.Root, "ExportDef", "TP_Peachtree.def")))

        ' A new window reads the saved definitions, so every box, the counter, both check boxes
        ' and the Administrative option come back.
        Using form As New Exp_Peachtree
            form.Show()
            Assert.Equal(texts, boxes(form).Select(Function(box) box.Text))
            Assert.Equal(42D, form.nudTicket.Value)
            Assert.True(form.chkUsedInPayroll.Checked)
            Assert.True(form.chkUsedInSales.Checked)
            Assert.True(form.rbAdministrative.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub TimeSheetFileNameCarriesThePayPeriodStartAsDayMonthYear()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-11", Period)

        Using form As New Exp_Peachtree
            form.Show()
            ' The period that starts 2024-03-11 gives 11-03-24: day, month and two-digit year.
            Assert.Equal("TimeSheets11-03-24.txt", form.tpCreateFileName(Path.Combine(data.Root, "Acme Ltd", "2024-03-11")))
        End Using
    End Sub
End Class
