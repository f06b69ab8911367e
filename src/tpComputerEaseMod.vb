' Declares two record layouts that hold only strings, plus module-level OLE DB objects that are
' shared by any code inside this module.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports System.Data

Module tpComputerEaseMod
   Public Structure tpComputerEaseDef
      Dim FileName As String
   End Structure
   ''' <summary>
   ''' Every field is a String, so Hours, Rate, Amount and DateCE hold text and must be converted
   ''' before arithmetic or date comparison.
   ''' </summary>
   Public Structure tpComputerEaseRec
      Dim Emp As String
      Dim Type As String
      Dim OtMult As String
      Dim ClassCE As String
      Dim Job As String
      Dim Phase As String
      Dim Cat As String
      Dim Department As String
      Dim UnionLoc As String
      Dim Billat As String
      Dim Hours As String
      Dim Rate As String
      Dim Amount As String
      Dim DateCE As String
      Dim Des1 As String
      Dim Des2 As String
      Dim WComp1 As String
      Dim WComp2 As String
      Dim State As String
      Dim Local As String
      Dim Units As String
      Dim CostType As String
      Dim CostCode As String
      Dim EquipNum As String
      Dim EquipCode As String
      Dim EquipHours As String
    End Structure
   ''' <summary>
   ''' The connection is created once and is private to this module; a connection string must be set
   ''' before it can be opened.
   ''' </summary>
   Private tpConnection As OleDbConnection = New OleDbConnection
   Private tpDataSet As DataSet = New DataSet
   Private tpDataAdaptor As OleDbDataAdapter = New OleDbDataAdapter
   Private tpSql As String
End Module
