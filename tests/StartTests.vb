Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartListsCompaniesAndThePayPeriodsOfTheOneExtractedLast()
        Dim data As New TestData
        Dim period As String = "INSERT INTO tblSystem VALUES ('2024-02-19', '2024-03-03');"
        data.Extract("Acme Ltd", "2024-02-19", period)
        data.Extract("Zeta Co", "2024-02-19", period)
        ' Zeta Co's 2024-03-04 is extracted last, so ExportFile.tmp names its folder and the
        ' window opens on that company and period.
        data.Extract("Zeta Co", "2024-03-04", period)

        Using form As New Exp_Peachtree
            form.Show()
            Assert.Equal("Peachtree Export    Version: 1.0.0", form.Text)
            ' tblCompany is read ordered by NameCompany, so the companies come alphabetically.
            Assert.Equal({"Acme Ltd", "Zeta Co"}, From item In form.cboxCompany.Items Select form.cboxCompany.GetItemText(item))
            Assert.Equal("Zeta Co", form.cboxCompany.Text)
            ' Only Zeta Co's two period folders are listed.
            Assert.Equal({"2024-02-19", "2024-03-04"}, From item In form.cboxPayPeriods.Items Order By item Select CStr(item))
            Assert.Equal("2024-03-04", form.cboxPayPeriods.Text)
        End Using
    End Sub
End Class
