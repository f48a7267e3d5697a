Imports System.IO

''' <summary>
''' The named memory that Známky polls and the uninstaller writes to. It is kept as a file of that
''' name in the temp folder, which every process of the user sees.
''' </summary>
Public Class SharedMemory
    Private memPath As String

    Public Sub Open(ByVal Name As String)
        memPath = Path.Combine(Path.GetTempPath(), Name)
    End Sub

    Public Sub Put(ByVal Data As String)
        File.WriteAllText(memPath, Data)
    End Sub

    ''' <summary>
    ''' Reads the text and leaves it in place.
    ''' </summary>
    Public Function Peek() As String
        Using reader As New StreamReader(New FileStream(memPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
            Return reader.ReadToEnd()
        End Using
    End Function

    Public Function DataExists() As Boolean
        Dim memFile As New FileInfo(memPath)
        Return memFile.Exists AndAlso memFile.Length > 0
    End Function

    Public Sub ResetMemory()
        File.WriteAllText(memPath, "")
    End Sub
End Class
