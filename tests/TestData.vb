Imports System.IO
Imports Xunit

'The data folder is one registry value and the forms share one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'A data folder made as tpCentral makes it: each call extracts one pay period of a company from the rows given.
Public Class TestData
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub Extract(ByVal company As String, ByVal payPeriod As String, ParamArray rows() As String)
        Dim rowsFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        File.WriteAllLines(rowsFile, rows)
        tpCentral.Main({Root, company, payPeriod, rowsFile})
    End Sub
End Class
