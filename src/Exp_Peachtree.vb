' Exports the current pay period's time transactions for a chosen company into a comma-separated
' time-ticket file, and remembers the export settings between sessions. On load the form finds the
' data path, points its table adapters at the main database, fills the company list, lists that
' company's pay-period folders and restores the saved settings from a definition file. Export
' first redirects the persisted connection string to the chosen period's tpData.mdb, then reads
' that period's transactions and writes one line per hour category that has a non-blank item code.
' The ticket counter goes up by one for each written line, and closing the form saves it with the
' other settings.
Imports System.Data.OleDb
Imports System.IO
Public Class Exp_Peachtree
    Dim tpConnection As New OleDbConnection
    Dim tpDataSet As New DataSet
    Dim tpDataAdaptor As New OleDbDataAdapter
    Dim tpSql As String

    ''' <summary>
    ''' Holds the pay-period folder path as root\company\period, rebuilt from the two combo boxes on
    ''' every export.
    ''' </summary>
    Dim tpPayPeriodFileName As String
    Dim DefinitionFileName As String
    ''' <summary>
    ''' Path of the settings file. Load sets it before GetPeachtreeDefinitions reads it, and
    ''' SetPeachtreeDefinitions writes to it on close, so both depend on Load having run first.
    ''' </summary>
    Dim tpDefinitionFileName As String

    ''' <summary>
    ''' Filled by reference through tpGetPeriodDates; they keep their old values if that call fails.
    ''' </summary>
    Dim tpBeginPP As Date
    Dim tpEndPP As Date

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Settings are saved before End because End stops the application at once and no later
        ' event would get the chance to write them.
        SetPeachtreeDefinitions()
        End
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' Seeds the dialog with the current location so browsing starts there; the dialog's result
        ' is not checked, and the text box is simply copied back from SelectedPath.
        FolderBrowser.SelectedPath = TxtFileLocation.Text

        FolderBrowser.ShowDialog()
        TxtFileLocation.Text = FolderBrowser.SelectedPath
    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        ' For example, root "C:\TP", company "CompanyA" and period "0105" give
        ' "C:\TP\CompanyA\0105".
        tpPayPeriodFileName = Path.Combine(tpDataPath.Root, cboxCompany.Text)
        tpPayPeriodFileName = Path.Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
        ' NavigateRecords does not read the dates. What it needs from this call is the side
        ' effect: the connection string setting now points at the period's database, which taTrans
        ' then uses.
        If tpGetPeriodDates(tpPayPeriodFileName, tpBeginPP, tpEndPP) Then
            NavigateRecords()
        Else
            MsgBox("Error reading the pay period." & ControlChars.CrLf & ControlChars.CrLf &
                   "Check the company and pay period and try again.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the saved connection string to PPPath\tpData.mdb, reloads tblSystem from it and
    ''' returns the first row's start and end dates. Any failure is swallowed and gives False: a
    ''' missing file, an empty table or a value that can't become a Date. By then the setting may
    ''' already have been changed and saved.
    ''' </summary>
    Function tpGetPeriodDates(ByVal PPPath As String, ByRef TBegin As Date, ByRef TEnd As Date) As Boolean
        Dim agResult As Boolean = False

        Try
            ' The setting is saved, not only changed in memory, so adapters that read it later
            ' (taTrans) connect to the same period database.
            My.Settings("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings("TPDataConnectionString"), PPPath & "\tpData.mdb")
            My.Settings.Save()

            taExtSystem.Connection.ConnectionString = My.Settings("TPDataConnectionString")
            taExtSystem.Fill(DsExtractData.tblSystem)
            With DsExtractData.tblSystem
                ' Only row 0 is read. An empty table throws here, and the Catch turns that into a
                ' False result.
                TBegin = .Rows(0).Item("StartDatePeriod")
                TEnd = .Rows(0).Item("EndDatePeriod")
            End With
            agResult = True
        Catch
        End Try
        Return agResult
    End Function

    ''' <summary>
    ''' Builds the export file from taTrans.GetByCurrent. A row with a positive TimeAmount gives at
    ''' most one line, chosen by its transaction type. Any other row gives up to four lines, one
    ''' each for regular, OT1, OT2 and OT3 minutes. Every line has the sixteen columns of the
    ''' header, in the same order.
    ''' </summary>
    Private Sub NavigateRecords()
        Dim Line As String
        Dim dtTransactions As DataTable
        Dim CurrentDate
        Dim FullPath
        Dim swFile As StreamWriter
        Dim tpAlternateID As String
        Dim tpHeader As String
        Dim tpDataline
        Dim tpDelim As String
        Dim PayLevel As Integer
        Dim strTime As String
        Dim usedInPayroll As String
        Dim usedInSales As String
        Dim completedFor As String

        '//Establish a connection with the appropriate database.
        taTrans.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        ' Relies on tpGetPeriodDates having just pointed the setting at the period database;
        ' otherwise this reads whichever database was set last.
        dtTransactions = taTrans.GetByCurrent
        tpDelim = ","
        '//Does the selected directory  exist? 
        'If Not it must be created....  Else write the export file.
        If Not Directory.Exists(TxtFileLocation.Text) Then
            ' A folder that can't be created stops the export before any file is opened.
            Try
                Directory.CreateDirectory(TxtFileLocation.Text)
            Catch
                MsgBox("Error creating export file." & ControlChars.CrLf & ControlChars.CrLf &
                       "Check the file location and try again.", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
        End If

        Cursor.Current = Cursors.WaitCursor
        ' A blank file name only shows a message; nothing is written and the ticket counter stays
        ' unchanged.
        If TxtFileName.Text.Trim <> "" Then
            FullPath = Path.Combine(TxtFileLocation.Text, TxtFileName.Text)
            ' CreateText replaces any file of the same name, so a repeated export overwrites the
            ' earlier one.
            swFile = File.CreateText(FullPath)

            ' The Finally closes the writer even if a row throws; the exception still propagates,
            ' so the success message is then skipped.
            Try
                '//Write the header Values as the first line of the export file
                Dim index As Integer = 0
                ' Data lines map to this header in order: "0", alternate ID, ticket, date, sales
                ' flag, "Payroll", customer/job/admin code, completed-for ID, item code, payroll
                ' flag, "1", H:MM duration, then "1", "0", "2", "0" for the billing columns.
                tpHeader = "Employee/Vendor,User ID,Ticket Number,Ticket Date,Used in Sales/Invoicing,Activity Item,Customer/Job/Admin,Complete for Id,Pay Level,Used In Payroll,Manual Timed Option,Duration,Billing Type,Billing Rate,Billing Status,Billing Amount"
                swFile.WriteLine(tpHeader)

                For index = 0 To dtTransactions.Rows.Count - 1
                    ' Only the sign of tpHours is used, to choose between the transaction-type
                    ' branch and the regular/overtime branch below.
                    Dim tpHours As Double = dtTransactions.Rows(index).Item("TimeAmount") / 60 'returns the hours elapsed.
                    Dim tpWholeHours As Integer = dtTransactions.Rows(index).Item("TimeAmount") \ 60 'Returns the number of hours elapsed less the remainder.
                    Dim tpMinutes As Integer
                    Dim tpTimeField As String
                    ' Minutes are split into H:MM. For example, TimeAmount 125 gives 2 whole hours
                    ' and 5 minutes, so strTime is "2:05".
                    tpMinutes = dtTransactions.Rows(index).Item("TimeAmount") - (tpWholeHours * 60)
                    strTime = tpWholeHours.ToString + ":" + tpMinutes.ToString.PadLeft(2, "0")

                    ' A null AltID becomes an empty string, so the blank check below catches both
                    ' null and whitespace.
                    If IsDBNull(dtTransactions.Rows(index).Item("AltID")) Then
                        tpAlternateID = ""
                    Else
                        tpAlternateID = dtTransactions.Rows(index).Item("AltID")
                    End If

                    ' One employee without an alternate ID stops the whole export. Lines already
                    ' written stay in the file, the tickets they used are not given back, and no
                    ' success message appears.
                    If tpAlternateID.Trim = "" Then
                        MsgBox("Employee: " & vbCrLf & vbCrLf &
                               dtTransactions.Rows(index).Item("NameDisplay") & vbCrLf & vbCrLf &
                               "Does not have an Alternative ID set in the employees profile.", MsgBoxStyle.Exclamation)
                        swFile.Close()
                        Exit Sub
                    Else
                        ' The flags and codes are reset from the form controls on every row, so
                        ' each line reflects the current control values.
                        usedInSales = "False"
                        usedInPayroll = "False"
                        completedFor = "Employee"
                        ' "2" (job) is the default; customer gives "1" and administrative gives
                        ' "3". This is the same encoding the definition file stores as JobID.
                        tpTimeField = "2"

                        If chkUsedInSales.Checked Then usedInSales = "True"
                        If chkUsedInPayroll.Checked Then usedInPayroll = "True"
                        If txtCompletedForID.Text.Trim <> "" Then completedFor = txtCompletedForID.Text.Trim
                        If rbCustomer.Checked Then tpTimeField = "1"
                        If rbAdministrative.Checked Then tpTimeField = "3"
                        ' When TimeAmount is zero or negative, the regular and overtime minute
                        ' columns are used instead.
                        If tpHours > 0 Then
                            With dtTransactions.Rows(index)
                                CurrentDate = .Item("CalcAsTransDate")
                                ' The date is reformatted as month/day/year with no leading zeros
                                ' on month or day.
                                CurrentDate = Format(CurrentDate, "M/d/yyyy")
                                tpAlternateID = .Item("AltID")
                                tpDataline = ""
                                PayLevel = dtTransactions.Rows(index).Item("TransType")
                                ' Each transaction type picks the item-code text box for its
                                ' category. A type not listed here leaves tpDataline empty, so the
                                ' row writes nothing.
                                Select Case PayLevel
                                    Case 8, 9 ' vacation
                                        tpDataline = TxtVac.Text
                                    Case 12, 13 ' holiday
                                        tpDataline = TxtHoliday.Text
                                    Case 10, 11 ' sick 
                                        tpDataline = TxtSick.Text
                                    Case 28 'Personal Time Off
                                        tpDataline = txtPTO.Text
                                    Case 29 'Jury Duty
                                        tpDataline = txtJury.Text
                                    Case 30 'Bereavement
                                        tpDataline = txtBereavement.Text
                                    Case 70 'Salary
                                        tpDataline = txtSalary.Text
                                    Case 22 'Regular
                                        tpDataline = TxtRegular.Text
                                    Case 14, 15 ' comp time
                                        tpDataline = txtCompTime.Text
                                End Select
                                ' A blank item code skips the line and does not use up a ticket
                                ' number.
                                If tpDataline.Trim <> "" Then
                                    ' An ID containing a comma is wrapped in double quotes so it
                                    ' stays a single CSV field.
                                    If tpAlternateID.Contains(",") Then
                                        Line = "0" & tpDelim & Chr(34) & tpAlternateID & Chr(34) & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                    Else
                                        Line = "0" & tpDelim & tpAlternateID & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                    End If

                                    ' Each written line gets the next ticket number. If the
                                    ' NumericUpDown goes past its Maximum, setting Value throws
                                    ' and the Finally ends the export.
                                    nudTicket.Value += 1
                                    swFile.WriteLine(Line)
                                End If
                            End With
                        Else
                            ' Regular, OT1, OT2 and OT3 are checked one by one. Each positive
                            ' minute count writes its own line with its own item code, and every
                            ' line takes a new ticket.
                            tpAlternateID = dtTransactions.Rows(index).Item("AltID")

                            ' Zero or negative regular minutes produce no regular line.
                            If dtTransactions.Rows(index).Item("RegularTime") > 0 Then
                                With dtTransactions.Rows(index)
                                    CurrentDate = .Item("CalcAsTransDate")
                                    CurrentDate = Format(CurrentDate, "M/d/yyyy")
                                    tpAlternateID = .Item("AltID")

                                    ' For example, RegularTime 480 gives 8 hours and 0 minutes, so
                                    ' the line shows "8:00".
                                    tpWholeHours = dtTransactions.Rows(index).Item("RegularTime") \ 60
                                    tpMinutes = dtTransactions.Rows(index).Item("RegularTime") - (tpWholeHours * 60)
                                    strTime = tpWholeHours.ToString + ":" + tpMinutes.ToString.PadLeft(2, "0")
                                    tpDataline = TxtRegular.Text

                                    If tpDataline.Trim <> "" Then
                                        If tpAlternateID.Contains(",") Then
                                            Line = "0" & tpDelim & Chr(34) & tpAlternateID & Chr(34) & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        Else
                                            Line = "0" & tpDelim & tpAlternateID & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        End If
                                        nudTicket.Value += 1
                                        swFile.WriteLine(Line)
                                    End If
                                End With
                            End If

                            ' now find it for OT1, OT2 and OT3
                            If dtTransactions.Rows(index).Item("OT1") > 0 Then
                                With dtTransactions.Rows(index)
                                    CurrentDate = .Item("CalcAsTransDate")
                                    CurrentDate = Format(CurrentDate, "M/d/yyyy")
                                    tpAlternateID = .Item("AltID")

                                    ' For example, OT1 of 90 minutes gives "1:30" under the OT1
                                    ' item code.
                                    tpWholeHours = dtTransactions.Rows(index).Item("OT1") \ 60
                                    tpMinutes = dtTransactions.Rows(index).Item("OT1") - (tpWholeHours * 60)
                                    strTime = tpWholeHours.ToString + ":" + tpMinutes.ToString.PadLeft(2, "0")
                                    tpDataline = TxtOT1.Text

                                    If tpDataline.Trim <> "" Then
                                        If tpAlternateID.Contains(",") Then
                                            Line = "0" & tpDelim & Chr(34) & tpAlternateID & Chr(34) & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        Else
                                            Line = "0" & tpDelim & tpAlternateID & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        End If

                                        nudTicket.Value += 1
                                        swFile.WriteLine(Line)
                                    End If
                                End With
                            End If

                            If dtTransactions.Rows(index).Item("OT2") > 0 Then
                                With dtTransactions.Rows(index)
                                    CurrentDate = .Item("CalcAsTransDate")
                                    CurrentDate = Format(CurrentDate, "M/d/yyyy")
                                    tpAlternateID = .Item("AltID")

                                    ' OT2 minutes are converted the same way and use the OT2 item
                                    ' code.
                                    tpWholeHours = dtTransactions.Rows(index).Item("OT2") \ 60
                                    tpMinutes = dtTransactions.Rows(index).Item("OT2") - (tpWholeHours * 60)
                                    strTime = tpWholeHours.ToString + ":" + tpMinutes.ToString.PadLeft(2, "0")

                                    tpDataline = TxtOT2.Text
                                    If tpDataline.Trim <> "" Then
                                        If tpAlternateID.Contains(",") Then
                                            Line = "0" & tpDelim & Chr(34) & tpAlternateID & Chr(34) & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        Else
                                            Line = "0" & tpDelim & tpAlternateID & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        End If
                                        nudTicket.Value += 1
                                        swFile.WriteLine(Line)
                                    End If
                                End With
                            End If

                            If dtTransactions.Rows(index).Item("OT3") > 0 Then
                                With dtTransactions.Rows(index)
                                    CurrentDate = .Item("CalcAsTransDate")
                                    CurrentDate = Format(CurrentDate, "M/d/yyyy")
                                    tpAlternateID = .Item("AltID")

                                    ' OT3 minutes use the txtOT3 item code; a blank code skips the
                                    ' line just like the other categories.
                                    tpWholeHours = dtTransactions.Rows(index).Item("OT3") \ 60
                                    tpMinutes = dtTransactions.Rows(index).Item("OT3") - (tpWholeHours * 60)
                                    strTime = tpWholeHours.ToString + ":" + tpMinutes.ToString.PadLeft(2, "0")
                                    tpDataline = txtOT3.Text
                                    If tpDataline.Trim <> "" Then
                                        If tpAlternateID.Contains(",") Then
                                            Line = "0" & tpDelim & Chr(34) & tpAlternateID & Chr(34) & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        Else
                                            Line = "0" & tpDelim & tpAlternateID & tpDelim & CStr(nudTicket.Value) & tpDelim & CurrentDate & tpDelim & usedInSales & tpDelim & "Payroll" & tpDelim & tpTimeField & tpDelim & completedFor & tpDelim & tpDataline & tpDelim & usedInPayroll & tpDelim & "1" & tpDelim & strTime & tpDelim & "1" & tpDelim & "0" & tpDelim & "2" & tpDelim & "0"
                                        End If
                                        nudTicket.Value += 1
                                        swFile.WriteLine(Line)
                                    End If
                                End With
                            End If
                        End If
                    End If
                Next
            Finally
                swFile.Close()
            End Try
            ' This appears whenever the loop finishes, even if no line was written after the
            ' header.
            MsgBox("The export was created successfully!", MsgBoxStyle.Information, "Successful Export")
        Else
            MsgBox("You must enter a name for the file to continue.", MsgBoxStyle.Information, "Export Error")
        End If
    End Sub

    Sub GetPeachtreeDefinitions()
        'This subroutine will retrieve and set the definitions for each machine code to write the 
        Dim InpLine() As String


        '//Does the directory exist?
        'If not then create it.
        Dim di As DirectoryInfo = Directory.GetParent(tpDefinitionFileName)
        ' The parent folder is created here so that saving on close has a folder to write into
        ' even when no file exists yet.
        Dim agDirectory As String = di.FullName
        If Not Directory.Exists(agDirectory) Then Directory.CreateDirectory(agDirectory)

        '//Does the file exist? 
        'If so then import the definitions, if not the defaults stay.
        If File.Exists(tpDefinitionFileName) Then
            Try
                Dim s As String = tpASCIIFileMod.tpReadFile(tpDefinitionFileName)
                ' Splitting on CR alone leaves the LF at the start of each following piece, which
                ' the Trim calls remove.
                InpLine = s.Split(vbCr)

                TxtFileLocation.Text = InpLine(2).Trim
                TxtFileName.Text = InpLine(3).Trim
                ' The text is converted to a number implicitly; non-numeric text throws and ends
                ' the restore.
                nudTicket.Value = InpLine(4).Trim
                txtCompletedForID.Text = InpLine(5).Trim
                ' The "True"/"False" text written by SetPeachtreeDefinitions converts implicitly
                ' back to Boolean.
                chkUsedInPayroll.Checked = InpLine(6).Trim
                chkUsedInSales.Checked = InpLine(7).Trim
                ' The string is compared with integer cases through an implicit numeric
                ' conversion. Any other number falls back to job, and non-numeric text throws into
                ' the Catch.
                Select Case InpLine(8).Trim
                    Case 1
                        rbCustomer.Checked = True
                    Case 2
                        rbJob.Checked = True
                    Case 3
                        rbAdministrative.Checked = True
                    Case Else
                        rbJob.Checked = True
                End Select
                TxtRegular.Text = InpLine(9).Trim
                TxtOT1.Text = InpLine(10).Trim
                TxtOT2.Text = InpLine(11).Trim
                txtOT3.Text = InpLine(12).Trim
                TxtVac.Text = InpLine(13).Trim
                TxtHoliday.Text = InpLine(14).Trim
                TxtSick.Text = InpLine(15).Trim
                txtPTO.Text = InpLine(16).Trim
                txtCompTime.Text = InpLine(17).Trim
                txtBereavement.Text = InpLine(18).Trim
                txtJury.Text = InpLine(19).Trim

            Catch
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Writes the version tag, a separator line and then eighteen setting lines. The order must
    ''' match the indices GetPeachtreeDefinitions reads. A failure shows the error message and
    ''' leaves the file partly written.
    ''' </summary>
    Sub SetPeachtreeDefinitions()
        '//Write the current contents of the definitions to file.
        Dim swOutputFile As Object
        Dim JobID As Integer


        Try
            ' CreateText replaces the previous definition file completely each time.
            swOutputFile = File.CreateText(tpDefinitionFileName)
            swOutputFile.WriteLine("V1.00")
            swOutputFile.WriteLine("*******************************")
            swOutputFile.WriteLine(TxtFileLocation.Text)
            swOutputFile.WriteLine(TxtFileName.Text)
            swOutputFile.WriteLine(nudTicket.Value)
            swOutputFile.WriteLine(txtCompletedForID.Text)
            swOutputFile.WriteLine(chkUsedInPayroll.Checked)
            swOutputFile.WriteLine(chkUsedInSales.Checked)
            ' Job (2) is the default when no option button is checked; the later checks override
            ' it, so the last checked option decides the value.
            JobID = 2 ' setting Job on Exit
            If rbCustomer.Checked Then JobID = 1
            If rbJob.Checked Then JobID = 2
            If rbAdministrative.Checked Then JobID = 3
            swOutputFile.WriteLine(JobID)
            swOutputFile.writeLine(TxtRegular.Text)
            swOutputFile.WriteLine(TxtOT1.Text)
            swOutputFile.WriteLine(TxtOT2.Text)
            swOutputFile.WriteLine(txtOT3.Text)
            swOutputFile.WriteLine(TxtVac.Text)
            swOutputFile.WriteLine(TxtHoliday.Text)
            swOutputFile.WriteLine(TxtSick.Text)
            swOutputFile.WriteLine(txtPTO.Text)
            swOutputFile.WriteLine(txtCompTime.Text)
            swOutputFile.WriteLine(txtBereavement.Text)
            swOutputFile.WriteLine(txtJury.Text)
            swOutputFile.Close()

        Catch ex As Exception
            MsgBox("Error saving the export definitions." & ControlChars.CrLf & ControlChars.CrLf &
                   ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Only the exact, case-sensitive text "True" gives True; "true", an empty string or anything
    ''' else gives False.
    ''' </summary>
    Function ToBoolean(ByVal S As String) As Boolean
        If S = "True" Then
            Return True
        End If
        Return False

    End Function

    Private Sub Exp_Peachtree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is built from the assembly name and version, see GetProgramTitle.
        Me.Text = GetProgramTitle()
        If tpGetDataPath() Then
            TxtFileLocation.Text = Path.Combine(tpDataPath.Root, "Export")
            TxtFileName.Text = "TP_Peachtree.csv"

            ' At this point the setting points at the main database from tpDataPath, not at a
            ' pay-period database; Export later changes it.
            My.Settings("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings("TPDataConnectionString"), tpDataPath.Database)
            My.Settings.Save()

            taCompany.Connection.ConnectionString = My.Settings("TPDataConnectionString")
            taTotals.Connection.ConnectionString = My.Settings("TPDataConnectionString")
            taExtProfile.Connection.ConnectionString = My.Settings("TPDataConnectionString")
            taExtSystem.Connection.ConnectionString = My.Settings("TPDataConnectionString")
            ' Fills tblCompany with the connection set just above, so the string must be assigned
            ' first.
            taCompany.Fill(DsTPData.tblCompany)

            tpPayPeriodFileName = ""
            ' UpdatePayPeriodList treats a non-empty value here as a company\period path to
            ' preselect; an empty one leaves the first folder selected.
            tpGetExportFileTmp(tpPayPeriodFileName)

            UpdatePayPeriodList(tpPayPeriodFileName)

            ' Must be set before GetPeachtreeDefinitions runs and before the form can close, since
            ' both the read and the save use this path.
            tpDefinitionFileName = Path.Combine(tpDataPath.Root, "ExportDef\TP_Peachtree.def")
            GetPeachtreeDefinitions()
            ' Set after the restore so the browser opens in the saved export location rather than
            ' the default.
            FolderBrowser.SelectedPath = TxtFileLocation.Text
        Else
            MsgBox("The data path has not been established." & vbCrLf & vbCrLf &
                   "Run 'tpCentral' and configure you software before attempting to export time data.", MsgBoxStyle.Information)
            End
        End If
    End Sub

    ''' <summary>
    ''' Reads the period dates, which also redirects the connection setting, then builds
    ''' "TimeSheets" plus the start date as dd-MM-yy plus ".txt". If the read fails, the previous
    ''' tpBeginPP is used.
    ''' </summary>
    Function tpCreateFileName(ByVal FN As String) As String
        Dim tpResult As String

        tpGetPeriodDates(FN, tpBeginPP, tpEndPP)
        tpResult = "TimeSheets" & Format(tpBeginPP, "dd-MM-yy") & ".txt"
        Return tpResult
    End Function

    Function GetProgramTitle() As String
        Dim tpResult As String = ""
        Dim AssemblyInfo As System.Reflection.AssemblyName
        Dim ThisAssembly As System.Reflection.Assembly
        ThisAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        AssemblyInfo = ThisAssembly.GetName()
        ' Substring(4) drops the first four characters of the assembly name, so a name shorter
        ' than four characters throws.
        tpResult = AssemblyInfo.Name.Substring(4) & " Export    "
        tpResult &= "Version: " &
            AssemblyInfo.Version.Major & "." &
            AssemblyInfo.Version.Minor & "." &
            AssemblyInfo.Version.Build

        Return tpResult
    End Function

    ''' <summary>
    ''' Rebuilds the pay-period list from the subfolders of root\company and selects the first
    ''' entry. When there are no folders, a single placeholder entry is shown. A non-empty FN then
    ''' tries to select the company and period named by its last two path parts.
    ''' </summary>
    Sub UpdatePayPeriodList(ByVal FN As String)
        Dim tpParentFolder As String
        Dim tpPayPeriods() As String
        Dim i
        Dim tpFolderName As String
        Dim tpCompanyName As String

        tpParentFolder = Path.Combine(tpDataPath.Root, cboxCompany.Text)
        If Not Directory.Exists(tpParentFolder) Then
            cboxPayPeriods.Items.Clear()
            cboxPayPeriods.Items.Add("No Extracted Pay Period")
            cboxPayPeriods.SelectedIndex = 0
        Else
            tpPayPeriods = Directory.GetDirectories(tpParentFolder)
            ' The order from GetDirectories is reversed, so index 0 selects the last folder it
            ' returned.
            Array.Reverse(tpPayPeriods)
            ' GetUpperBound(0) is -1 for an empty array, which leads to the placeholder branch.
            If tpPayPeriods.GetUpperBound(0) >= 0 Then
                cboxPayPeriods.Items.Clear()

                For i = 0 To tpPayPeriods.GetUpperBound(0)
                    cboxPayPeriods.Items.Add(System.IO.Path.GetFileName(tpPayPeriods(i)))
                Next i
                cboxPayPeriods.SelectedIndex = 0
            Else
                cboxPayPeriods.Items.Clear()
                cboxPayPeriods.Items.Add("No Extracted Pay Period")
                cboxPayPeriods.SelectedIndex = 0
            End If
        End If

        If FN <> "" Then
            ' For example, "root\CompanyA\0105" gives folder "0105" and company "CompanyA".
            tpFolderName = Path.GetFileName(FN)
            tpCompanyName = Path.GetDirectoryName(FN)
            tpCompanyName = Path.GetFileName(tpCompanyName)
            ' Changing the company text can raise cboxCompany's SelectedIndexChanged, which
            ' rebuilds the period list with an empty path before the period text is set.
            cboxCompany.Text = tpCompanyName
            cboxPayPeriods.Text = tpFolderName

            cboxCompany.SelectedText = tpCompanyName
            cboxPayPeriods.SelectedText = tpFolderName
        End If
    End Sub

    Private Sub cboxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCompany.SelectedIndexChanged
        UpdatePayPeriodList("")
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub btnUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdates.Click
        tpCheckForUpdates()
    End Sub

    ''' <summary>
    ''' Brings an updater window that is already running to the front if one exists; otherwise
    ''' starts the updater from the install folder with /checknow. A launch failure shows the
    ''' exception text followed by an install hint.
    ''' </summary>
    Function tpCheckForUpdates() As Boolean
        Dim tpStartInfo As New ProcessStartInfo

        Dim startpath As String
        startpath = Application.StartupPath
        tpStartInfo.FileName = startpath & "\Payroll Export Updaters\Exp_Peachtree_Updater.exe"
        tpStartInfo.Arguments = "/checknow"
        If Process.GetProcessesByName("Exp_Peachtree_Updater").Length > 0 Then
            '
            '//Activate the window.
            Dim prcProcess() As Process
            Dim intFirstInstance As Integer
            Dim x
            prcProcess = Process.GetProcesses
            ' Finds the process ID of the first process with the updater's name, so AppActivate
            ' can target it.
            For x = 0 To prcProcess.GetUpperBound(0)
                If prcProcess(x).ProcessName = "Exp_Peachtree_Updater" Then
                    intFirstInstance = prcProcess(x).Id
                    Exit For
                End If
            Next
            ' AppActivate with a process ID activates that process's main window.
            Call AppActivate(intFirstInstance)
        Else
            '//Start the process
            Try
                Process.Start(tpStartInfo)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Failed to launch Peachtree Updater." & vbCrLf & vbCrLf &
                    "Check to make sure that Peachtree Updater is installed on this computer.", MsgBoxStyle.Exclamation)
            End Try

        End If


    End Function

    Private Sub cboxPayPeriods_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboxPayPeriods.SelectedIndexChanged

    End Sub

    Private Sub txtCompletedForID_TextChanged(sender As Object, e As EventArgs) Handles txtCompletedForID.TextChanged

    End Sub

    Private Sub lblCompletedforID_Click(sender As Object, e As EventArgs) Handles lblCompletedforID.Click

    End Sub

    Private Sub btnUserGuide_Click(sender As Object, e As EventArgs) Handles btnUserGuide.Click
        Dim startPath As String
        startPath = Application.StartupPath

        ' Opens the guide through the shell's file association for PDF files.
        Process.Start(startPath & "\Peachtree.pdf")
    End Sub
End Class
