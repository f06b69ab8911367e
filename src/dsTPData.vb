Imports System.Data.OleDb

'The typed dataset of the main tpData.mdb, written by hand in the shape of a designer-generated one and
'cut down to what the form uses.
Partial Public Class dsTPData
    Inherits DataSet

    Public ReadOnly Property tblCompany As New tblCompanyDataTable

    Public Sub New()
        Me.Tables.Add(Me.tblCompany)
    End Sub

    Partial Public Class tblCompanyDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblCompany")
            Me.Columns.Add("idxCompany", GetType(Integer))
            Me.Columns.Add("NameCompany", GetType(String))
        End Sub
    End Class
End Class

'What the designer-generated table adapters of both datasets share: the connection, ClearBeforeFill and
'filling a table from a query.
Public MustInherit Class tpTableAdapter
    Inherits System.ComponentModel.Component

    Public Property Connection As New OleDbConnection
    Public Property ClearBeforeFill As Boolean = True

    Protected Function FillBy(ByVal dataTable As DataTable, ByVal selectCommandText As String) As Integer
        If Me.ClearBeforeFill Then dataTable.Clear()
        Return New OleDbDataAdapter(selectCommandText, Me.Connection).Fill(dataTable)
    End Function
End Class

Namespace dsTPDataTableAdapters
    Partial Public Class tblCompanyTableAdapter
        Inherits tpTableAdapter

        Public Overridable Function Fill(ByVal dataTable As dsTPData.tblCompanyDataTable) As Integer
            Return Me.FillBy(dataTable, "SELECT idxCompany, NameCompany FROM tblCompany ORDER BY NameCompany")
        End Function
    End Class
End Namespace
