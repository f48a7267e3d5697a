''' <summary>
''' Registry access of the install system. Hive 4 is HKEY_LOCAL_MACHINE.
''' </summary>
Public Class clsNGSRegistry
    ''' <summary>
    ''' Deletes the key, with its subkeys when SubKeys is True; a missing key is no error.
    ''' </summary>
    Public Shared Sub DeleteKey(ByVal Hive As Integer, ByVal KeyPath As String, ByVal SubKeys As Boolean)
        Dim Root As RegistryKey = Nothing
        Select Case Hive
            Case 4 : Root = Registry.LocalMachine
        End Select
        If SubKeys Then Root.DeleteSubKeyTree(KeyPath, False) Else Root.DeleteSubKey(KeyPath, False)
    End Sub
End Class
