''' <summary>
''' What the uninstaller knows of the product it removes: its name, its settings and its files.
''' </summary>
Module modProduct
    ''' <summary>
    ''' One file of the product. A Name of "" is a wildcard for every file with the Extension in
    ''' the Folder; Destination is a base folder other than the install folder, or "".
    ''' </summary>
    Public Structure mySourceFiles
        Dim Name As String
        Dim Extension As String
        Dim Folder As String
        Dim Destination As String
        Dim Version As String
        Dim Size As Integer
        Dim Database As Boolean
    End Structure

    Public sFiles() As mySourceFiles
    Public appName As String = "Známky"
    ''' <summary>True: the language follows the system's.</summary>
    Public autoLge As Boolean = True
    ''' <summary>False: English, True: Czech.</summary>
    Public defLge As Boolean = False
    ''' <summary>The page shown.</summary>
    Public defPge As Integer = 0
    ''' <summary>True: the made-by label opens nornenexURL.</summary>
    Public actLnk As Boolean = True
    Public nornenexURL As String = "http://www.nornenex.cz/"

    ''' <summary>
    ''' Entry 0 is the main program with its version cut to three parts; the rest is what the
    ''' build puts beside it. Load adds Uninstall.exe.
    ''' </summary>
    Public Sub loadFiles()
        ReDim sFiles(5)
        sFiles(0).Name = "Znamky" : sFiles(0).Extension = "exe" : sFiles(0).Version = "1.0.0"
        sFiles(1).Name = "Marks" : sFiles(1).Extension = "xml" : sFiles(1).Database = True
        sFiles(2).Name = "libkernel32" : sFiles(2).Extension = "so"
        sFiles(3).Name = "" : sFiles(3).Extension = "dll"
        sFiles(4).Name = "" : sFiles(4).Extension = "config"
        sFiles(5).Name = "" : sFiles(5).Extension = "pdb"
    End Sub

    ''' <summary>
    ''' Called between deleting the files and removing their folders. Známky keeps all it writes,
    ''' Marks.xml, in its own folder, so nothing lies outside the file list.
    ''' </summary>
    Public Sub AddToUninstall()
    End Sub
End Module
