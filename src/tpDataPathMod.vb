Imports System.Data.Common
Imports System.IO
Imports Microsoft.Win32

Module tpDataPathMod
    Public Structure tpDataPathDef
        Dim Root As String
        Dim Database As String
    End Structure
    ''' <summary>
    ''' The data folder that tpCentral was configured with, and the main database in it.
    ''' </summary>
    Public tpDataPath As tpDataPathDef

    ''' <summary>
    ''' Reads the data folder that tpCentral recorded. False when none is recorded or the folder is gone.
    ''' </summary>
    Function tpGetDataPath() As Boolean
        tpDataPath.Root = Registry.GetValue("HKEY_CURRENT_USER\Software\tpCentral", "DataPath", "") & ""
        tpDataPath.Database = Path.Combine(tpDataPath.Root, "tpData.mdb")
        Return Directory.Exists(tpDataPath.Root)
    End Function

    ''' <summary>
    ''' Sets FN to the pay period folder that tpCentral extracted last, as it noted it in the data folder.
    ''' </summary>
    Sub tpGetExportFileTmp(ByRef FN As String)
        Dim tpTmpFileName As String = Path.Combine(tpDataPath.Root, "ExportFile.tmp")
        If File.Exists(tpTmpFileName) Then FN = File.ReadAllText(tpTmpFileName).Trim
    End Sub

    Function TPChangeDatabaseDataSource(ByVal ConnectionString As String, ByVal Database As String) As String
        Dim tpBuilder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        tpBuilder("Data Source") = Database
        Return tpBuilder.ConnectionString
    End Function
End Module
