Imports System.IO
Imports Xunit

Public Class ExportTests
    ''' <summary>
    ''' The pay period that tblSystem gets in every test here: 2024-03-04 to 2024-03-17, both days
    ''' in it.
    ''' </summary>
    Const Period As String = "INSERT INTO tblSystem VALUES ('2024-03-04', '2024-03-17');"
    ''' <summary>
    ''' Profile 1, listed as 'Adams, Ann', with the alternate ID ADAMS that the tickets carry.
    ''' </summary>
    Const Adams As String = "INSERT INTO tblProfile VALUES (1, 'Adams, Ann', 'ADAMS');"

    'One ticket line with the window's default Job ID, check boxes and completed-for ID.
    Private Shared Function Ticket(ByVal altID As String, ByVal number As Integer, ByVal day As String, ByVal payLevel As String, ByVal duration As String) As String
        ' The expected line when the form keeps its defaults: Used in Sales and Used In Payroll
        ' False, Customer/Job/Admin 2 and Complete for Id Employee; only the ID, ticket number,
        ' date, pay level and h:mm duration vary.
        Return String.Join(",", "0", altID, number, day, "False", "Payroll", "2", "Employee", payLevel, "False", "1", duration, "1", "0", "2", "0")
    End Function

    ''' <summary>
    ''' One tblTransactions row with the values in the order of the parameters, so the four buckets
    ''' are 0 unless given.
    ''' </summary>
    Private Shared Function Transaction(ByVal index As Integer, ByVal profile As Integer, ByVal day As String, ByVal transType As Integer, ByVal timeAmount As Integer,
                                        Optional ByVal regularTime As Integer = 0, Optional ByVal ot1 As Integer = 0, Optional ByVal ot2 As Integer = 0, Optional ByVal ot3 As Integer = 0) As String
        Return $"INSERT INTO tblTransactions VALUES ({index}, {profile}, '{day}', {transType}, {timeAmount}, {regularTime}, {ot1}, {ot2}, {ot3});"
    End Function

    ''' <summary>
    ''' The written file, header first, which is why the tests skip one line before comparing
    ''' tickets.
    ''' </summary>
    Private Shared Function Exported(ByVal form As Exp_Peachtree) As String()
        Return File.ReadAllLines(Path.Combine(form.TxtFileLocation.Text, form.TxtFileName.Text))
    End Function

    <Fact>
    Public Sub ExportWritesATicketForEachKindOfTimeOfEachEmployee()
        Dim data As New TestData
        ' Three rows out of order: Baker's type 10 row of 135 minutes, Adams's type 8 row of 480
        ' minutes on 3/5, and Adams's 3/4 row with no TimeAmount but 480 regular and 90 OT1
        ' minutes.
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, "INSERT INTO tblProfile VALUES (2, 'Baker, Bob', 'BAKER');",
                     Transaction(1, 2, "2024-03-04", 10, 135), Transaction(2, 1, "2024-03-05", 8, 480), Transaction(3, 1, "2024-03-04", 22, 0, 480, 90))

        Using form As New Exp_Peachtree
            form.Show()
            ' Tickets are numbered from 7 on, one number per written line.
            form.nudTicket.Value = 7
            form.txtCompletedForID.Text = "SUPER"
            form.chkUsedInSales.Checked = True
            form.chkUsedInPayroll.Checked = True
            form.rbCustomer.Checked = True
            Assert.Equal({"The export was created successfully!"}, Messages.Answer(AddressOf form.BtnExport.PerformClick))

            ' Adams comes before Baker and 3/4 before 3/5, as the query orders them; the 3/4 row
            ' splits into 8:00 at pay level 1 and 1:30 at level 2, the check boxes write True, the
            ' customer option writes 1 where the default is 2, and SUPER fills Complete for Id.
            Assert.Equal({"Employee/Vendor,User ID,Ticket Number,Ticket Date,Used in Sales/Invoicing,Activity Item,Customer/Job/Admin,Complete for Id,Pay Level,Used In Payroll,Manual Timed Option,Duration,Billing Type,Billing Rate,Billing Status,Billing Amount",
                          "0,ADAMS,7,3/4/2024,True,Payroll,1,SUPER,1,True,1,8:00,1,0,2,0",
                          "0,ADAMS,8,3/4/2024,True,Payroll,1,SUPER,2,True,1,1:30,1,0,2,0",
                          "0,ADAMS,9,3/5/2024,True,Payroll,1,SUPER,1,True,1,8:00,1,0,2,0",
                          "0,BAKER,10,3/4/2024,True,Payroll,1,SUPER,1,True,1,2:15,1,0,2,0"}, Exported(form))
            ' Four lines numbered 7 to 10 leave the counter at the next number, 11.
            Assert.Equal(11D, form.nudTicket.Value)
        End Using
    End Sub

    <Fact>
    Public Sub PayLevelComesFromTransTypeAndAnUnlistedTypeOrABlankBoxWritesNoLine()
        ' Type number i lands on day 4 + i, so each date tells which type made it: 3/8 and 3/9 are
        ' types 10 and 11, and 3/17 is type 99.
        Dim transTypes() As Integer = {8, 9, 12, 13, 10, 11, 28, 29, 30, 70, 22, 14, 15, 99}
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-04", {Period, Adams}.Concat(transTypes.Select(Function(kind, i) Transaction(i, 1, $"2024-03-{4 + i:00}", kind, 60))).ToArray)

        Using form As New Exp_Peachtree
            form.Show()
            form.TxtVac.Text = "V"
            form.TxtHoliday.Text = "H"
            ' A box of one space counts as blank, and types 10 and 11 take their pay level from
            ' this box, so they write no line.
            form.TxtSick.Text = " "
            form.txtPTO.Text = "P"
            form.txtJury.Text = "J"
            form.txtBereavement.Text = "B"
            form.txtSalary.Text = "S"
            form.TxtRegular.Text = "R"
            form.txtCompTime.Text = "C"
            Messages.Answer(AddressOf form.BtnExport.PerformClick)

            ' Tickets follow TransType: 8 and 9 Vacation, 12 and 13 Holiday, 28 PTO, 29 Jury, 30
            ' Bereavement, 70 Salary, 22 Regular, 14 and 15 Comp Time; numbering has no gaps
            ' although 3/8, 3/9 and 3/17 wrote nothing.
            Assert.Equal({Ticket("ADAMS", 1, "3/4/2024", "V", "1:00"), Ticket("ADAMS", 2, "3/5/2024", "V", "1:00"),
                          Ticket("ADAMS", 3, "3/6/2024", "H", "1:00"), Ticket("ADAMS", 4, "3/7/2024", "H", "1:00"),
                          Ticket("ADAMS", 5, "3/10/2024", "P", "1:00"), Ticket("ADAMS", 6, "3/11/2024", "J", "1:00"),
                          Ticket("ADAMS", 7, "3/12/2024", "B", "1:00"), Ticket("ADAMS", 8, "3/13/2024", "S", "1:00"),
                          Ticket("ADAMS", 9, "3/14/2024", "R", "1:00"), Ticket("ADAMS", 10, "3/15/2024", "C", "1:00"),
                          Ticket("ADAMS", 11, "3/16/2024", "C", "1:00")}, Exported(form).Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub TimeWithoutTimeAmountSplitsIntoALinePerBucketAndABlankBoxLeavesItsBucketOut()
        Dim data As New TestData
        ' Type 22 with TimeAmount 0 and 480, 60, 30 and 5 minutes in RegularTime, OT1, OT2 and
        ' OT3.
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, Transaction(1, 1, "2024-03-04", 22, 0, 480, 60, 30, 5))

        Using form As New Exp_Peachtree
            form.Show()
            Messages.Answer(AddressOf form.BtnExport.PerformClick)
            ' One line per bucket at pay levels 1 to 4, minutes written as h:mm, so 5 becomes
            ' 0:05.
            Assert.Equal({Ticket("ADAMS", 1, "3/4/2024", "1", "8:00"), Ticket("ADAMS", 2, "3/4/2024", "2", "1:00"),
                          Ticket("ADAMS", 3, "3/4/2024", "3", "0:30"), Ticket("ADAMS", 4, "3/4/2024", "4", "0:05")}, Exported(form).Skip(1))

            form.TxtOT1.Text = ""
            Messages.Answer(AddressOf form.BtnExport.PerformClick)
            ' The second export replaces the file instead of appending, and numbering goes on from
            ' 5, where the first export left the counter.
            Assert.Equal({Ticket("ADAMS", 5, "3/4/2024", "1", "8:00"), Ticket("ADAMS", 6, "3/4/2024", "3", "0:30"),
                          Ticket("ADAMS", 7, "3/4/2024", "4", "0:05")}, Exported(form).Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub AnAlternateIDWithACommaIsQuoted()
        Dim data As New TestData
        ' The alternate ID 'BAKER, B' holds a comma.
        data.Extract("Acme Ltd", "2024-03-04", Period, "INSERT INTO tblProfile VALUES (1, 'Baker, Bob', 'BAKER, B');",
                     Transaction(1, 1, "2024-03-04", 8, 60), Transaction(2, 1, "2024-03-05", 22, 0, 120))

        Using form As New Exp_Peachtree
            form.Show()
            Messages.Answer(AddressOf form.BtnExport.PerformClick)
            ' The ID is wrapped in double quotes so its comma stays inside one field; the type 22
            ' row writes its 120 RegularTime minutes as 2:00.
            Assert.Equal({Ticket("""BAKER, B""", 1, "3/4/2024", "1", "1:00"), Ticket("""BAKER, B""", 2, "3/5/2024", "1", "2:00")}, Exported(form).Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub AnEmployeeWithoutAlternateIDStopsTheExportAndKeepsTheLinesBefore()
        Dim data As New TestData
        ' Baker's profile has a NULL AltID and sorts between Adams and Carter.
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, "INSERT INTO tblProfile VALUES (2, 'Baker, Bob', NULL);",
                     "INSERT INTO tblProfile VALUES (3, 'Carter, Cy', 'CARTER');",
                     Transaction(1, 1, "2024-03-04", 8, 60), Transaction(2, 2, "2024-03-04", 8, 60), Transaction(3, 3, "2024-03-04", 8, 60))

        Using form As New Exp_Peachtree
            form.Show()
            ' The message names the employee by NameDisplay and is the only one shown, with no
            ' success message after it.
            Assert.Equal({"Employee: " & vbCrLf & vbCrLf & "Baker, Bob" & vbCrLf & vbCrLf & "Does not have an Alternative ID set in the employees profile."},
                         Messages.Answer(AddressOf form.BtnExport.PerformClick))
            ' Adams's line, written before Baker's row was reached, stays in the file; Carter's is
            ' never written.
            Assert.Equal({Ticket("ADAMS", 1, "3/4/2024", "1", "1:00")}, Exported(form).Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub ABlankFileNameWritesNoFile()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, Transaction(1, 1, "2024-03-04", 8, 60))

        Using form As New Exp_Peachtree
            form.Show()
            form.TxtFileName.Text = " "
            Assert.Equal({"You must enter a name for the file to continue."}, Messages.Answer(AddressOf form.BtnExport.PerformClick))
            ' GetFiles throws on a missing folder, so this passes only when the location folder
            ' exists and is empty.
            Assert.Empty(Directory.GetFiles(form.TxtFileLocation.Text))
        End Using
    End Sub

    <Fact>
    Public Sub APayPeriodWithoutDatabaseWritesNothingAndSaysSo()
        Dim data As New TestData
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, Transaction(1, 1, "2024-03-04", 8, 60))
        ' A period folder with no tpData.mdb, so reading it fails instead of creating an empty
        ' database.
        Directory.CreateDirectory(Path.Combine(data.Root, "Acme Ltd", "2024-03-18"))

        Using form As New Exp_Peachtree
            form.Show()
            form.cboxPayPeriods.Text = "2024-03-18"
            Assert.Equal({"Error reading the pay period." & vbCrLf & vbCrLf & "Check the company and pay period and try again."}, Messages.Answer(AddressOf form.BtnExport.PerformClick))
            ' The failed read leaves no export folder behind.
            Assert.False(Directory.Exists(form.TxtFileLocation.Text))
        End Using
    End Sub

    <Fact>
    Public Sub RowsOutsideThePayPeriodAreLeftOut()
        Dim data As New TestData
        ' Rows a day either side of the period and on its first and last days.
        data.Extract("Acme Ltd", "2024-03-04", Period, Adams, Transaction(1, 1, "2024-03-03", 8, 60), Transaction(2, 1, "2024-03-04", 8, 120),
                     Transaction(3, 1, "2024-03-17", 8, 180), Transaction(4, 1, "2024-03-18", 8, 240))

        Using form As New Exp_Peachtree
            form.Show()
            Messages.Answer(AddressOf form.BtnExport.PerformClick)
            ' Only the rows on 3/4 and 3/17 remain, numbered 1 and 2.
            Assert.Equal({Ticket("ADAMS", 1, "3/4/2024", "1", "2:00"), Ticket("ADAMS", 2, "3/17/2024", "1", "3:00")}, Exported(form).Skip(1))
        End Using
    End Sub
End Class
