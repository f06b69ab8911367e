<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exp_Peachtree
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exp_Peachtree))
        Me.TxtFileLocation = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.TxtFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnExport = New System.Windows.Forms.Button
        Me.txtCompletedForID = New System.Windows.Forms.TextBox
        Me.lblCompletedforID = New System.Windows.Forms.Label
        Me.LblReg = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnUpdates = New System.Windows.Forms.Button
        Me.lblPayPeriodHeader = New System.Windows.Forms.Label
        Me.cboxCompany = New System.Windows.Forms.ComboBox
        Me.bsCompany = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTPData = New Peachtree.dsTPData
        Me.cboxPayPeriods = New System.Windows.Forms.ComboBox
        Me.lblPayPeriod = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.taCompany = New Peachtree.dsTPDataTableAdapters.tblCompanyTableAdapter
        Me.DsExtractData = New Peachtree.dsExtractData
        Me.bsExtSystem = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtSystem = New Peachtree.dsExtractDataTableAdapters.tblSystemTableAdapter
        Me.bsExtProfile = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtProfile = New Peachtree.dsExtractDataTableAdapters.tblProfileTableAdapter
        Me.taTotals = New Peachtree.dsExtractDataTableAdapters.tblTotalsTableAdapter
        Me.TableAdapterManager = New Peachtree.dsExtractDataTableAdapters.TableAdapterManager
        Me.taTrans = New Peachtree.dsExtractDataTableAdapters.tblTransactionsTableAdapter
        Me.nudTicket = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GrpBoxWageCodes = New System.Windows.Forms.GroupBox
        Me.txtJury = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSalary = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCompTime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBereavement = New System.Windows.Forms.TextBox
        Me.lblBereavement = New System.Windows.Forms.Label
        Me.lblPTO = New System.Windows.Forms.Label
        Me.txtPTO = New System.Windows.Forms.TextBox
        Me.lblOT3 = New System.Windows.Forms.Label
        Me.txtOT3 = New System.Windows.Forms.TextBox
        Me.TxtSick = New System.Windows.Forms.TextBox
        Me.LblSick = New System.Windows.Forms.Label
        Me.TxtHoliday = New System.Windows.Forms.TextBox
        Me.LblHoliday = New System.Windows.Forms.Label
        Me.LblVacation = New System.Windows.Forms.Label
        Me.TxtVac = New System.Windows.Forms.TextBox
        Me.LblOT2 = New System.Windows.Forms.Label
        Me.TxtOT2 = New System.Windows.Forms.TextBox
        Me.LblOT1 = New System.Windows.Forms.Label
        Me.TxtOT1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtRegular = New System.Windows.Forms.TextBox
        Me.chkUsedInPayroll = New System.Windows.Forms.CheckBox
        Me.chkUsedInSales = New System.Windows.Forms.CheckBox
        Me.gBoxJobID = New System.Windows.Forms.GroupBox
        Me.rbAdministrative = New System.Windows.Forms.RadioButton
        Me.rbJob = New System.Windows.Forms.RadioButton
        Me.rbCustomer = New System.Windows.Forms.RadioButton
        Me.btnUserGuide = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTPData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsExtractData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsExtSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsExtProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoxWageCodes.SuspendLayout()
        Me.gBoxJobID.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtFileLocation
        '
        Me.TxtFileLocation.Location = New System.Drawing.Point(153, 227)
        Me.TxtFileLocation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtFileLocation.Name = "TxtFileLocation"
        Me.TxtFileLocation.ReadOnly = True
        Me.TxtFileLocation.Size = New System.Drawing.Size(232, 20)
        Me.TxtFileLocation.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Exported File Location:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(411, 646)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(82, 32)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(395, 222)
        Me.BtnBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(62, 25)
        Me.BtnBrowse.TabIndex = 3
        Me.BtnBrowse.Text = "Browse"
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'FolderBrowser
        '
        Me.FolderBrowser.SelectedPath = "C:\ZalvaRex\TA\EXPORT"
        '
        'TxtFileName
        '
        Me.TxtFileName.Location = New System.Drawing.Point(153, 263)
        Me.TxtFileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.Size = New System.Drawing.Size(232, 20)
        Me.TxtFileName.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "File Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExport
        '
        Me.BtnExport.Location = New System.Drawing.Point(44, 640)
        Me.BtnExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(81, 32)
        Me.BtnExport.TabIndex = 10
        Me.BtnExport.Text = "Export"
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'txtCompletedForID
        '
        Me.txtCompletedForID.Location = New System.Drawing.Point(387, 304)
        Me.txtCompletedForID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCompletedForID.Name = "txtCompletedForID"
        Me.txtCompletedForID.Size = New System.Drawing.Size(121, 20)
        Me.txtCompletedForID.TabIndex = 21
        Me.txtCompletedForID.Text = "Employee"
        '
        'lblCompletedforID
        '
        Me.lblCompletedforID.Location = New System.Drawing.Point(257, 304)
        Me.lblCompletedforID.Name = "lblCompletedforID"
        Me.lblCompletedforID.Size = New System.Drawing.Size(124, 16)
        Me.lblCompletedforID.TabIndex = 20
        Me.lblCompletedforID.Text = "Completed for ID:"
        Me.lblCompletedforID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblReg
        '
        Me.LblReg.Location = New System.Drawing.Point(14, 304)
        Me.LblReg.Name = "LblReg"
        Me.LblReg.Size = New System.Drawing.Size(131, 20)
        Me.LblReg.TabIndex = 1
        Me.LblReg.Text = "Starting Ticket Number:"
        Me.LblReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnUserGuide)
        Me.Panel1.Controls.Add(Me.btnUpdates)
        Me.Panel1.Controls.Add(Me.lblPayPeriodHeader)
        Me.Panel1.Controls.Add(Me.cboxCompany)
        Me.Panel1.Controls.Add(Me.cboxPayPeriods)
        Me.Panel1.Controls.Add(Me.lblPayPeriod)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Location = New System.Drawing.Point(1, 76)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 132)
        Me.Panel1.TabIndex = 18
        '
        'btnUpdates
        '
        Me.btnUpdates.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdates.Location = New System.Drawing.Point(412, 44)
        Me.btnUpdates.Name = "btnUpdates"
        Me.btnUpdates.Size = New System.Drawing.Size(107, 23)
        Me.btnUpdates.TabIndex = 24
        Me.btnUpdates.Text = "Check for Updates..."
        Me.btnUpdates.UseVisualStyleBackColor = True
        '
        'lblPayPeriodHeader
        '
        Me.lblPayPeriodHeader.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayPeriodHeader.Location = New System.Drawing.Point(10, 12)
        Me.lblPayPeriodHeader.Name = "lblPayPeriodHeader"
        Me.lblPayPeriodHeader.Size = New System.Drawing.Size(150, 16)
        Me.lblPayPeriodHeader.TabIndex = 23
        Me.lblPayPeriodHeader.Text = "Pay Period to Export"
        Me.lblPayPeriodHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxCompany
        '
        Me.cboxCompany.DataSource = Me.bsCompany
        Me.cboxCompany.DisplayMember = "NameCompany"
        Me.cboxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxCompany.FormattingEnabled = True
        Me.cboxCompany.Location = New System.Drawing.Point(145, 44)
        Me.cboxCompany.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboxCompany.Name = "cboxCompany"
        Me.cboxCompany.Size = New System.Drawing.Size(237, 24)
        Me.cboxCompany.TabIndex = 22
        Me.cboxCompany.ValueMember = "idxCompany"
        '
        'bsCompany
        '
        Me.bsCompany.DataMember = "tblCompany"
        Me.bsCompany.DataSource = Me.DsTPData
        '
        'DsTPData
        '
        Me.DsTPData.DataSetName = "dsTPData"
        Me.DsTPData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cboxPayPeriods
        '
        Me.cboxPayPeriods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxPayPeriods.FormattingEnabled = True
        Me.cboxPayPeriods.Location = New System.Drawing.Point(145, 85)
        Me.cboxPayPeriods.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboxPayPeriods.MaxDropDownItems = 100
        Me.cboxPayPeriods.Name = "cboxPayPeriods"
        Me.cboxPayPeriods.Size = New System.Drawing.Size(237, 24)
        Me.cboxPayPeriods.TabIndex = 21
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.Location = New System.Drawing.Point(55, 85)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(87, 16)
        Me.lblPayPeriod.TabIndex = 20
        Me.lblPayPeriod.Text = "Pay Period:"
        Me.lblPayPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(52, 47)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(90, 16)
        Me.lblCompany.TabIndex = 19
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'taCompany
        '
        Me.taCompany.ClearBeforeFill = True
        '
        'DsExtractData
        '
        Me.DsExtractData.DataSetName = "dsExtractData"
        Me.DsExtractData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bsExtSystem
        '
        Me.bsExtSystem.DataMember = "tblSystem"
        Me.bsExtSystem.DataSource = Me.DsExtractData
        '
        'taExtSystem
        '
        Me.taExtSystem.ClearBeforeFill = True
        '
        'bsExtProfile
        '
        Me.bsExtProfile.DataMember = "tblProfile"
        Me.bsExtProfile.DataSource = Me.DsExtractData
        '
        'taExtProfile
        '
        Me.taExtProfile.ClearBeforeFill = True
        '
        'taTotals
        '
        Me.taTotals.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tblCompanyTableAdapter = Nothing
        Me.TableAdapterManager.tblDepartmentTableAdapter = Nothing
        Me.TableAdapterManager.tblHolidaysTableAdapter = Nothing
        Me.TableAdapterManager.tblLocationTableAdapter = Nothing
        Me.TableAdapterManager.tblOvertimeTableAdapter = Nothing
        Me.TableAdapterManager.tblPayTypeTableAdapter = Nothing
        Me.TableAdapterManager.tblProfileTableAdapter = Me.taExtProfile
        Me.TableAdapterManager.tblShiftTableAdapter = Nothing
        Me.TableAdapterManager.tblSystemTableAdapter = Me.taExtSystem
        Me.TableAdapterManager.tblTotalsTableAdapter = Me.taTotals
        Me.TableAdapterManager.tblTransactionsTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Peachtree.dsExtractDataTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'taTrans
        '
        Me.taTrans.ClearBeforeFill = True
        '
        'nudTicket
        '
        Me.nudTicket.Location = New System.Drawing.Point(153, 304)
        Me.nudTicket.Maximum = New Decimal(New Integer() {99000, 0, 0, 0})
        Me.nudTicket.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTicket.Name = "nudTicket"
        Me.nudTicket.Size = New System.Drawing.Size(68, 20)
        Me.nudTicket.TabIndex = 19
        Me.nudTicket.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTicket.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.header__Peachtree2
        Me.PictureBox1.Location = New System.Drawing.Point(1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(559, 82)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'GrpBoxWageCodes
        '
        Me.GrpBoxWageCodes.Controls.Add(Me.txtJury)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label5)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtSalary)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label4)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtCompTime)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label3)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtBereavement)
        Me.GrpBoxWageCodes.Controls.Add(Me.lblBereavement)
        Me.GrpBoxWageCodes.Controls.Add(Me.lblPTO)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtPTO)
        Me.GrpBoxWageCodes.Controls.Add(Me.lblOT3)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtOT3)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtSick)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblSick)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtHoliday)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblHoliday)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblVacation)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtVac)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblOT2)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtOT2)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblOT1)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtOT1)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label6)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtRegular)
        Me.GrpBoxWageCodes.Location = New System.Drawing.Point(17, 411)
        Me.GrpBoxWageCodes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Name = "GrpBoxWageCodes"
        Me.GrpBoxWageCodes.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Size = New System.Drawing.Size(517, 221)
        Me.GrpBoxWageCodes.TabIndex = 22
        Me.GrpBoxWageCodes.TabStop = False
        Me.GrpBoxWageCodes.Text = "Pay Level"
        '
        'txtJury
        '
        Me.txtJury.Location = New System.Drawing.Point(381, 184)
        Me.txtJury.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtJury.Name = "txtJury"
        Me.txtJury.Size = New System.Drawing.Size(122, 20)
        Me.txtJury.TabIndex = 23
        Me.txtJury.Text = "1"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(281, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Jury Duty:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSalary
        '
        Me.txtSalary.Location = New System.Drawing.Point(112, 155)
        Me.txtSalary.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Size = New System.Drawing.Size(122, 20)
        Me.txtSalary.TabIndex = 21
        Me.txtSalary.Text = "5"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Salary:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCompTime
        '
        Me.txtCompTime.Location = New System.Drawing.Point(381, 120)
        Me.txtCompTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCompTime.Name = "txtCompTime"
        Me.txtCompTime.Size = New System.Drawing.Size(122, 20)
        Me.txtCompTime.TabIndex = 19
        Me.txtCompTime.Text = "1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(281, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Comp Time:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBereavement
        '
        Me.txtBereavement.Location = New System.Drawing.Point(381, 152)
        Me.txtBereavement.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBereavement.Name = "txtBereavement"
        Me.txtBereavement.Size = New System.Drawing.Size(122, 20)
        Me.txtBereavement.TabIndex = 17
        Me.txtBereavement.Text = "1"
        '
        'lblBereavement
        '
        Me.lblBereavement.Location = New System.Drawing.Point(281, 152)
        Me.lblBereavement.Name = "lblBereavement"
        Me.lblBereavement.Size = New System.Drawing.Size(94, 16)
        Me.lblBereavement.TabIndex = 16
        Me.lblBereavement.Text = "Bereavement:"
        Me.lblBereavement.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPTO
        '
        Me.lblPTO.Location = New System.Drawing.Point(244, 88)
        Me.lblPTO.Name = "lblPTO"
        Me.lblPTO.Size = New System.Drawing.Size(131, 16)
        Me.lblPTO.TabIndex = 15
        Me.lblPTO.Text = "Personal Time Off:"
        Me.lblPTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPTO
        '
        Me.txtPTO.Location = New System.Drawing.Point(381, 86)
        Me.txtPTO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPTO.Name = "txtPTO"
        Me.txtPTO.Size = New System.Drawing.Size(122, 20)
        Me.txtPTO.TabIndex = 14
        Me.txtPTO.Text = "1"
        '
        'lblOT3
        '
        Me.lblOT3.Location = New System.Drawing.Point(10, 125)
        Me.lblOT3.Name = "lblOT3"
        Me.lblOT3.Size = New System.Drawing.Size(96, 16)
        Me.lblOT3.TabIndex = 13
        Me.lblOT3.Text = "Overtime 3:"
        Me.lblOT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOT3
        '
        Me.txtOT3.Location = New System.Drawing.Point(112, 121)
        Me.txtOT3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOT3.Name = "txtOT3"
        Me.txtOT3.Size = New System.Drawing.Size(122, 20)
        Me.txtOT3.TabIndex = 12
        Me.txtOT3.Text = "4"
        '
        'TxtSick
        '
        Me.TxtSick.Location = New System.Drawing.Point(381, 53)
        Me.TxtSick.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtSick.Name = "TxtSick"
        Me.TxtSick.Size = New System.Drawing.Size(122, 20)
        Me.TxtSick.TabIndex = 11
        Me.TxtSick.Text = "1"
        '
        'LblSick
        '
        Me.LblSick.Location = New System.Drawing.Point(281, 53)
        Me.LblSick.Name = "LblSick"
        Me.LblSick.Size = New System.Drawing.Size(94, 16)
        Me.LblSick.TabIndex = 10
        Me.LblSick.Text = "Sick:"
        Me.LblSick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtHoliday
        '
        Me.TxtHoliday.Location = New System.Drawing.Point(381, 22)
        Me.TxtHoliday.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtHoliday.Name = "TxtHoliday"
        Me.TxtHoliday.Size = New System.Drawing.Size(122, 20)
        Me.TxtHoliday.TabIndex = 9
        Me.TxtHoliday.Text = "1"
        '
        'LblHoliday
        '
        Me.LblHoliday.Location = New System.Drawing.Point(281, 24)
        Me.LblHoliday.Name = "LblHoliday"
        Me.LblHoliday.Size = New System.Drawing.Size(94, 16)
        Me.LblHoliday.TabIndex = 8
        Me.LblHoliday.Text = "Holiday:"
        Me.LblHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblVacation
        '
        Me.LblVacation.Location = New System.Drawing.Point(10, 186)
        Me.LblVacation.Name = "LblVacation"
        Me.LblVacation.Size = New System.Drawing.Size(96, 16)
        Me.LblVacation.TabIndex = 7
        Me.LblVacation.Text = "Vacation:"
        Me.LblVacation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVac
        '
        Me.TxtVac.Location = New System.Drawing.Point(112, 184)
        Me.TxtVac.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtVac.Name = "TxtVac"
        Me.TxtVac.Size = New System.Drawing.Size(122, 20)
        Me.TxtVac.TabIndex = 6
        Me.TxtVac.Text = "1"
        '
        'LblOT2
        '
        Me.LblOT2.Location = New System.Drawing.Point(10, 95)
        Me.LblOT2.Name = "LblOT2"
        Me.LblOT2.Size = New System.Drawing.Size(96, 16)
        Me.LblOT2.TabIndex = 5
        Me.LblOT2.Text = "Overtime 2:"
        Me.LblOT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT2
        '
        Me.TxtOT2.Location = New System.Drawing.Point(112, 91)
        Me.TxtOT2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT2.Name = "TxtOT2"
        Me.TxtOT2.Size = New System.Drawing.Size(122, 20)
        Me.TxtOT2.TabIndex = 4
        Me.TxtOT2.Text = "3"
        '
        'LblOT1
        '
        Me.LblOT1.Location = New System.Drawing.Point(10, 61)
        Me.LblOT1.Name = "LblOT1"
        Me.LblOT1.Size = New System.Drawing.Size(96, 16)
        Me.LblOT1.TabIndex = 3
        Me.LblOT1.Text = "Overtime 1:"
        Me.LblOT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT1
        '
        Me.TxtOT1.Location = New System.Drawing.Point(112, 57)
        Me.TxtOT1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT1.Name = "TxtOT1"
        Me.TxtOT1.Size = New System.Drawing.Size(122, 20)
        Me.TxtOT1.TabIndex = 2
        Me.TxtOT1.Text = "2"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Regular:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRegular
        '
        Me.TxtRegular.Location = New System.Drawing.Point(112, 24)
        Me.TxtRegular.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtRegular.Name = "TxtRegular"
        Me.TxtRegular.Size = New System.Drawing.Size(122, 20)
        Me.TxtRegular.TabIndex = 0
        Me.TxtRegular.Text = "1"
        '
        'chkUsedInPayroll
        '
        Me.chkUsedInPayroll.AutoSize = True
        Me.chkUsedInPayroll.Location = New System.Drawing.Point(362, 377)
        Me.chkUsedInPayroll.Name = "chkUsedInPayroll"
        Me.chkUsedInPayroll.Size = New System.Drawing.Size(147, 20)
        Me.chkUsedInPayroll.TabIndex = 23
        Me.chkUsedInPayroll.Text = "Has been usedin Payroll?"
        Me.chkUsedInPayroll.UseVisualStyleBackColor = True
        '
        'chkUsedInSales
        '
        Me.chkUsedInSales.AutoSize = True
        Me.chkUsedInSales.Location = New System.Drawing.Point(362, 347)
        Me.chkUsedInSales.Name = "chkUsedInSales"
        Me.chkUsedInSales.Size = New System.Drawing.Size(146, 20)
        Me.chkUsedInSales.TabIndex = 24
        Me.chkUsedInSales.Text = "Used in Sales/Invoicing?"
        Me.chkUsedInSales.UseVisualStyleBackColor = True
        '
        'gBoxJobID
        '
        Me.gBoxJobID.Controls.Add(Me.rbAdministrative)
        Me.gBoxJobID.Controls.Add(Me.rbJob)
        Me.gBoxJobID.Controls.Add(Me.rbCustomer)
        Me.gBoxJobID.Location = New System.Drawing.Point(17, 338)
        Me.gBoxJobID.Name = "gBoxJobID"
        Me.gBoxJobID.Size = New System.Drawing.Size(297, 66)
        Me.gBoxJobID.TabIndex = 25
        Me.gBoxJobID.TabStop = False
        Me.gBoxJobID.Text = "Job ID"
        '
        'rbAdministrative
        '
        Me.rbAdministrative.AutoSize = True
        Me.rbAdministrative.Location = New System.Drawing.Point(187, 27)
        Me.rbAdministrative.Name = "rbAdministrative"
        Me.rbAdministrative.Size = New System.Drawing.Size(90, 17)
        Me.rbAdministrative.TabIndex = 2
        Me.rbAdministrative.Text = "Administrative"
        Me.rbAdministrative.UseVisualStyleBackColor = True
        '
        'rbJob
        '
        Me.rbJob.AutoSize = True
        Me.rbJob.Checked = True
        Me.rbJob.Location = New System.Drawing.Point(117, 27)
        Me.rbJob.Name = "rbJob"
        Me.rbJob.Size = New System.Drawing.Size(42, 17)
        Me.rbJob.TabIndex = 1
        Me.rbJob.TabStop = True
        Me.rbJob.Text = "Job"
        Me.rbJob.UseVisualStyleBackColor = True
        '
        'rbCustomer
        '
        Me.rbCustomer.AutoSize = True
        Me.rbCustomer.Location = New System.Drawing.Point(29, 27)
        Me.rbCustomer.Name = "rbCustomer"
        Me.rbCustomer.Size = New System.Drawing.Size(69, 17)
        Me.rbCustomer.TabIndex = 0
        Me.rbCustomer.Text = "Customer"
        Me.rbCustomer.UseVisualStyleBackColor = True
        '
        'btnUserGuide
        '
        Me.btnUserGuide.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserGuide.Location = New System.Drawing.Point(412, 85)
        Me.btnUserGuide.Name = "btnUserGuide"
        Me.btnUserGuide.Size = New System.Drawing.Size(107, 23)
        Me.btnUserGuide.TabIndex = 27
        Me.btnUserGuide.Text = "User Guide..."
        Me.btnUserGuide.UseVisualStyleBackColor = True
        '
        'Exp_Peachtree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(554, 694)
        Me.Controls.Add(Me.gBoxJobID)
        Me.Controls.Add(Me.chkUsedInSales)
        Me.Controls.Add(Me.chkUsedInPayroll)
        Me.Controls.Add(Me.GrpBoxWageCodes)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.nudTicket)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnExport)
        Me.Controls.Add(Me.txtCompletedForID)
        Me.Controls.Add(Me.lblCompletedforID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtFileName)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtFileLocation)
        Me.Controls.Add(Me.LblReg)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Exp_Peachtree"
        Me.Text = "MYOB Export"
        Me.Panel1.ResumeLayout(False)
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTPData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsExtractData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsExtSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsExtProfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTicket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoxWageCodes.ResumeLayout(False)
        Me.GrpBoxWageCodes.PerformLayout()
        Me.gBoxJobID.ResumeLayout(False)
        Me.gBoxJobID.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents LblReg As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPayPeriodHeader As System.Windows.Forms.Label
    Friend WithEvents cboxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cboxPayPeriods As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayPeriod As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents DsTPData As Peachtree.dsTPData
    Friend WithEvents bsCompany As System.Windows.Forms.BindingSource
    Friend WithEvents taCompany As Peachtree.dsTPDataTableAdapters.tblCompanyTableAdapter
    Friend WithEvents DsExtractData As Peachtree.dsExtractData
    Friend WithEvents bsExtSystem As System.Windows.Forms.BindingSource
    Friend WithEvents taExtSystem As Peachtree.dsExtractDataTableAdapters.tblSystemTableAdapter
    Friend WithEvents taExtProfile As Peachtree.dsExtractDataTableAdapters.tblProfileTableAdapter
    Friend WithEvents bsExtProfile As System.Windows.Forms.BindingSource
    Friend WithEvents taTotals As Peachtree.dsExtractDataTableAdapters.tblTotalsTableAdapter
    Friend WithEvents TableAdapterManager As Peachtree.dsExtractDataTableAdapters.TableAdapterManager
    Friend WithEvents btnUpdates As System.Windows.Forms.Button
    Friend WithEvents taTrans As Peachtree.dsExtractDataTableAdapters.tblTransactionsTableAdapter
    Friend WithEvents txtCompletedForID As System.Windows.Forms.TextBox
    Friend WithEvents lblCompletedforID As System.Windows.Forms.Label
    Friend WithEvents nudTicket As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GrpBoxWageCodes As System.Windows.Forms.GroupBox
    Friend WithEvents txtJury As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCompTime As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBereavement As System.Windows.Forms.TextBox
    Friend WithEvents lblBereavement As System.Windows.Forms.Label
    Friend WithEvents lblPTO As System.Windows.Forms.Label
    Friend WithEvents txtPTO As System.Windows.Forms.TextBox
    Friend WithEvents lblOT3 As System.Windows.Forms.Label
    Friend WithEvents txtOT3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSick As System.Windows.Forms.TextBox
    Friend WithEvents LblSick As System.Windows.Forms.Label
    Friend WithEvents TxtHoliday As System.Windows.Forms.TextBox
    Friend WithEvents LblHoliday As System.Windows.Forms.Label
    Friend WithEvents LblVacation As System.Windows.Forms.Label
    Friend WithEvents TxtVac As System.Windows.Forms.TextBox
    Friend WithEvents LblOT2 As System.Windows.Forms.Label
    Friend WithEvents TxtOT2 As System.Windows.Forms.TextBox
    Friend WithEvents LblOT1 As System.Windows.Forms.Label
    Friend WithEvents TxtOT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtRegular As System.Windows.Forms.TextBox
    Friend WithEvents chkUsedInPayroll As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsedInSales As System.Windows.Forms.CheckBox
    Friend WithEvents gBoxJobID As System.Windows.Forms.GroupBox
    Friend WithEvents rbAdministrative As System.Windows.Forms.RadioButton
    Friend WithEvents rbJob As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents btnUserGuide As System.Windows.Forms.Button

End Class
