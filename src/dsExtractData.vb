'The typed dataset of a pay period's tpData.mdb as tpCentral extracts it, written by hand in the shape of a
'designer-generated one and cut down to what the form uses.
Partial Public Class dsExtractData
    Inherits DataSet

    ''' <summary>
    ''' Typed table of the pay period's first and last day, which tblSystemTableAdapter.Fill loads.
    ''' </summary>
    Public ReadOnly Property tblSystem As New tblSystemDataTable
    ''' <summary>
    ''' A plain DataTable named tblProfile with no columns; a fill into it would add its columns
    ''' from the query.
    ''' </summary>
    Public ReadOnly Property tblProfile As New DataTable("tblProfile")

    ''' <summary>
    ''' Both tables belong to the dataset from construction; tblTransactionsDataTable is never
    ''' added, so the table GetByCurrent returns belongs to no dsExtractData.
    ''' </summary>
    Public Sub New()
        Me.Tables.Add(Me.tblSystem)
        Me.Tables.Add(Me.tblProfile)
    End Sub

    Partial Public Class tblSystemDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblSystem")
            ' Named as in the query of Fill, so the adapter fills these columns instead of adding
            ' new ones.
            Me.Columns.Add("StartDatePeriod", GetType(Date))
            Me.Columns.Add("EndDatePeriod", GetType(Date))
        End Sub
    End Class

    Partial Public Class tblTransactionsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblTransactions")
            Me.Columns.Add("NameDisplay", GetType(String))
            Me.Columns.Add("AltID", GetType(String))
            Me.Columns.Add("CalcAsTransDate", GetType(Date))
            For Each columnName As String In {"TransType", "TimeAmount", "RegularTime", "OT1", "OT2", "OT3"}
                Me.Columns.Add(columnName, GetType(Integer))
            Next
        End Sub
    End Class
End Class

Namespace dsExtractDataTableAdapters
    Partial Public Class tblSystemTableAdapter
        Inherits tpTableAdapter

        Public Overridable Function Fill(ByVal dataTable As dsExtractData.tblSystemDataTable) As Integer
            ' FillBy clears the table first while ClearBeforeFill is True, so calling Fill twice
            ' replaces the dates rather than adding another row; the result is the count of rows
            ' added.
            Return Me.FillBy(dataTable, "SELECT StartDatePeriod, EndDatePeriod FROM tblSystem")
        End Function
    End Class

    Partial Public Class tblProfileTableAdapter
        Inherits tpTableAdapter
    End Class

    Partial Public Class tblTotalsTableAdapter
        Inherits tpTableAdapter
    End Class

    Partial Public Class tblTransactionsTableAdapter
        Inherits tpTableAdapter

        'The transactions of the current pay period, each with its employee's profile, by employee and date.
        Public Overridable Function GetByCurrent() As dsExtractData.tblTransactionsDataTable
            Dim dataTable As New dsExtractData.tblTransactionsDataTable
            ' The inner join drops transactions whose idxProfile matches no profile, and joining
            ' tblSystem lets WHERE keep dates from StartDatePeriod to EndDatePeriod with both ends
            ' included: for 2024-03-04 to 2024-03-17, rows on 03-04 and 03-17 stay and rows on
            ' 03-03 and 03-18 go. Ordering by NameDisplay and then date keeps each employee's rows
            ' together, in day order.
            Me.FillBy(dataTable, "SELECT tblProfile.NameDisplay, tblProfile.AltID, tblTransactions.CalcAsTransDate, " &
                      "tblTransactions.TransType, tblTransactions.TimeAmount, tblTransactions.RegularTime, " &
                      "tblTransactions.OT1, tblTransactions.OT2, tblTransactions.OT3 " &
                      "FROM (tblTransactions INNER JOIN tblProfile ON tblTransactions.idxProfile = tblProfile.idxProfile), tblSystem " &
                      "WHERE tblTransactions.CalcAsTransDate BETWEEN tblSystem.StartDatePeriod AND tblSystem.EndDatePeriod " &
                      "ORDER BY tblProfile.NameDisplay, tblTransactions.CalcAsTransDate")
            Return dataTable
        End Function
    End Class

    'Holds the adapters the designer hands it; the tables this dataset leaves out have no adapter class,
    'so their slots are typed Object.
    Partial Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        Public Property UpdateOrder As UpdateOrderOption
        Public Property BackupDataSetBeforeUpdate As Boolean
        ''' <summary>
        ''' The seven Object slots take any value; the four typed slots below hold the adapter
        ''' classes this file defines.
        ''' </summary>
        Public Property tblCompanyTableAdapter As Object
        Public Property tblDepartmentTableAdapter As Object
        Public Property tblHolidaysTableAdapter As Object
        Public Property tblLocationTableAdapter As Object
        Public Property tblOvertimeTableAdapter As Object
        Public Property tblPayTypeTableAdapter As Object
        Public Property tblShiftTableAdapter As Object
        Public Property tblProfileTableAdapter As tblProfileTableAdapter
        Public Property tblSystemTableAdapter As tblSystemTableAdapter
        Public Property tblTotalsTableAdapter As tblTotalsTableAdapter
        Public Property tblTransactionsTableAdapter As tblTransactionsTableAdapter

        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum
    End Class
End Namespace
