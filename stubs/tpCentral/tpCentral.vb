'Stand-in for tpCentral, the program that configures the time and attendance software and extracts pay
'periods for the export programs. Its databases are SQLite files made from ../tpData.sql.
'  tpCentral <data folder>
'      records the data folder where the export programs look for it and creates its tpData.mdb.
'  tpCentral <data folder> <company> <pay period> <rows.sql>
'      also adds the company to tblCompany, creates <data folder>/<company>/<pay period>/tpData.mdb anew,
'      runs the SQL file of that period's rows into it and notes that folder as the one extracted last.
Imports System.IO
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

Public Module tpCentral
    Public Sub Main(ByVal args() As String)
        Dim dataFolder As String = Path.GetFullPath(args(0))
        Using tpCentralKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\tpCentral")
            tpCentralKey.SetValue("DataPath", dataFolder)
        End Using
        Using mainDatabase As SqliteConnection = OpenDatabase(dataFolder)
            If args.Length < 4 Then Return
            Using addCompany As New SqliteCommand("INSERT INTO tblCompany (NameCompany) SELECT @name " &
                                                  "WHERE NOT EXISTS (SELECT 1 FROM tblCompany WHERE NameCompany = @name)", mainDatabase)
                addCompany.Parameters.AddWithValue("@name", args(1))
                addCompany.ExecuteNonQuery()
            End Using
        End Using

        Dim periodFolder As String = Path.Combine(dataFolder, args(1), args(2))
        File.Delete(Path.Combine(periodFolder, "tpData.mdb"))
        Using periodDatabase As SqliteConnection = OpenDatabase(periodFolder)
            Execute(periodDatabase, File.ReadAllText(args(3)))
        End Using
        File.WriteAllText(Path.Combine(dataFolder, "ExportFile.tmp"), periodFolder)
    End Sub

    'Opens the folder's tpData.mdb, made from the schema when it is not there yet.
    Function OpenDatabase(ByVal folder As String) As SqliteConnection
        Dim databaseFile As String = Path.Combine(folder, "tpData.mdb")
        Dim isNew As Boolean = Not File.Exists(databaseFile)
        Directory.CreateDirectory(folder)
        Dim connection As New SqliteConnection("Data Source=" & databaseFile)
        connection.Open()
        If isNew Then
            Using schema As New StreamReader(GetType(tpCentral).Assembly.GetManifestResourceStream("tpData.sql"))
                Execute(connection, schema.ReadToEnd)
            End Using
        End If
        Return connection
    End Function

    Sub Execute(ByVal connection As SqliteConnection, ByVal sql As String)
        Using command As New SqliteCommand(sql, connection)
            command.ExecuteNonQuery()
        End Using
    End Sub
End Module
