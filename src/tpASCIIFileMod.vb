Imports System.IO

Module tpASCIIFileMod
    ''' <summary>
    ''' The file's text with its lines ended by CR LF, whichever line ends it was written with.
    ''' </summary>
    Function tpReadFile(ByVal FileName As String) As String
        Return String.Join(vbCrLf, File.ReadAllLines(FileName))
    End Function
End Module
