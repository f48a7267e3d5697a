''' <summary>
''' The uninstaller's jobs, one test each, on Uninstall.exe started as its second stage.
''' </summary>
Public Class UninstallJobs
    Inherits UninstallTest

    Private Sub WriteDatabase()
        ZnamkyTest.WriteMarks(Path.Combine(Install, "Marks.xml"), {"Eva/25-26/Chemie:1"})
    End Sub

    <Fact>
    Public Sub SecondStage_ShowsLanguagePageVersionAndDatabases()
        WriteDatabase()
        ' Start runs Uninstall.exe with "/" and the quoted install folder, as the first stage
        ' does, and WaitFor polls the window texts for up to 20 seconds.
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        ' The language page opens first, and the version line must match a window's whole text,
        ' spaces included.
        Assert.True(Shows("  Language  ") And Shows("ObvoZo Install System  1.0"))
        ' Each Next goes one page on, from Language to Welcome to Options; Click waits for the
        ' button's window and then sleeps 300 ms.
        Click("Next")
        Click("Next")
        Assert.True(WaitFor(Function() Shows("  Options  ")))
        Assert.Contains("Marks.xml", Texts())
        ' The size shown is the database's length in bytes, so a Marks.xml of 180 bytes must read
        ' "Space required: 180B".
        Assert.Contains("Space required: " & New FileInfo(Path.Combine(Install, "Marks.xml")).Length & "B", Texts())
    End Sub

    <Fact>
    Public Sub Language_EnglishAndCeskySwitchEveryText()
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Česky")
        Assert.True(WaitFor(Function() Shows(" Odebrat Známky 1.0.0")))
        ' Assert.Subset only needs these texts among those shown; the language heading in the
        ' other language, here the English one, stays on the page.
        Assert.Subset(New HashSet(Of String)(Texts()), New HashSet(Of String) From {"Pokračovat", "Klikněte na Pokračovat", "Choose your language"})
        Click("English")
        Assert.True(WaitFor(Function() Shows(Title)))
        ' Going back to English restores the title and buttons, with the Czech heading now the one
        ' shown beside them.
        Assert.Subset(New HashSet(Of String)(Texts()), New HashSet(Of String) From {"Next", "Click  Next  to  continue", "Zvolte si jazyk"})
    End Sub

    <Fact>
    Public Sub LeavingWelcome_RunningZnamkyClosesAndSaves()
        WriteDatabase()
        Dim database As New FileInfo(Path.Combine(Install, "Marks.xml"))
        ' The file's time is set an hour back, so the check below can tell a fresh save from the
        ' first write.
        database.LastWriteTimeUtc = Date.UtcNow.AddHours(-1)
        ' Run gives Znamky.exe the same HOME and LANG as the uninstaller.
        Dim znamky As Process = Run(Path.Combine(Install, "Znamky.exe"), "")
        Assert.True(WaitFor(Function() Shows("Známky 1.0")))
        ' Both windows open in the middle of the screen: Známky goes to a corner, where it covers
        ' none of the wizard's buttons even when it comes to the top.
        Xdo("windowmove " & Window("Známky 1.0") & " 0 0")
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        ' Leaving the welcome page must make the running Známky exit within 10 seconds.
        Assert.True(znamky.WaitForExit(10000))
        database.Refresh()
        Assert.True(database.LastWriteTimeUtc > Date.UtcNow.AddMinutes(-1))
        ' The save keeps the one mark written before.
        Assert.Equal({"Eva/25-26/Chemie:1"}, ZnamkyTest.ReadMarks(database.FullName))
    End Sub

    <Fact>
    Public Sub Options_WithDatabases_RemoveBackupAndBrowse()
        WriteDatabase()
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        Assert.True(WaitFor(Function() Shows("I want to remove database files") And Shows("I want backup database files to this destination:")))
        Click("I want backup database files to this destination:")
        Click("Browse...")
        Assert.True(WaitFor(Function() Shows("Select the folder to backup database files in:")))
        ' OK accepts the folder the dialog offers, and the next wait lets the dialog close.
        Click("OK")
        Assert.True(WaitFor(Function() Not Shows("Select the folder to backup database files in:")))
        ' Once a folder is chosen, the options page shows the free space there.
        Assert.Contains(Texts(), Function(t) t.StartsWith("Space available: "))
    End Sub

    <Fact>
    Public Sub Uninstall_WithBackupAndDatabaseRemoval_RemovesAll()
        WriteDatabase()
        Dim database As String = File.ReadAllText(Path.Combine(Install, "Marks.xml"))
        ' A child key under the program's key shows that the uninstaller removes the whole tree,
        ' not only an empty key.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegPath & "\Sub").Close()
        ' The shortcut lies on the desktop under the HOME given to the uninstaller, so its removal
        ' is checked there.
        File.WriteAllText(Path.Combine(Home, "Desktop", "Známky.lnk"), "")
        Dim uninstaller As Process = Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        Click("I want to remove database files")
        Click("I want backup database files to this destination:")
        Click("Browse...")
        ' The folder tree's third row is Personal, the HOME given to the uninstaller.
        Click("Browse For Folder", 100, 102)
        Click("OK")
        Click("Uninstall")
        Assert.True(WaitFor(Function() Shows("Click on button END.")))
        Assert.False(Directory.Exists(Install))
        ' The backup must be a byte-for-byte copy of the database read before starting.
        Assert.Equal(database, File.ReadAllText(Path.Combine(Home, "Marks.xml")))
        Assert.False(File.Exists(Path.Combine(Home, "Desktop", "Známky.lnk")))
        ' Mono keeps the registry as folders under /etc/mono/registry with lowercased names, so
        ' the key's removal is checked on disk.
        Assert.False(Directory.GetDirectories("/etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/uninstall").Any(Function(d) d.EndsWith("/znamky")))
        Click("End")
        Assert.True(uninstaller.WaitForExit(10000))
    End Sub

    <Fact>
    Public Sub Uninstall_WithNeither_KeepsTheDatabaseAlone()
        WriteDatabase()
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RegPath).Close()
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        Click("Uninstall")
        Assert.True(WaitFor(Function() Shows("Click on button END.")))
        ' With neither choice ticked, Marks.xml is the only file left in the install folder.
        Assert.Equal({"Marks.xml"}, Directory.GetFiles(Install).Select(Function(f) Path.GetFileName(f)))
        Assert.False(File.Exists(Path.Combine(Home, "Marks.xml")))
        Assert.False(Directory.GetDirectories("/etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/uninstall").Any(Function(d) d.EndsWith("/znamky")))
    End Sub

    <Fact>
    Public Sub Closing_BeforeTheEndAsksForYes()
        Dim uninstaller As Process = Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        ' CloseWindow sends WM_DELETE_WINDOW, so the wizard must ask before ending.
        CloseWindow(Title)
        Assert.True(WaitFor(Function() Shows("Yes")))
        Click("No")
        ' After No the uninstaller must still be running a second later.
        Assert.False(uninstaller.WaitForExit(1000))
        CloseWindow(Title)
        Assert.True(WaitFor(Function() Shows("Yes")))
        Click("Yes")
        Assert.True(uninstaller.WaitForExit(10000))
    End Sub

    <Fact>
    Public Sub BackNextAndTabs_MovePagesWithButtonsInStep()
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Assert.True(WaitFor(Function() Shows("  Welcome  ") And Shows("Back")))
        Click("Back")
        ' Back shows only past the first page.
        Assert.True(WaitFor(Function() Shows("  Language  ") And Not Shows("Back")))
        ' The Uninstallation tab's header: no jump over the options.
        Click(Title, 280, 11)
        ' Tab headers are clicked at window coordinates; the wait is cut to 2 seconds, as the page
        ' must not appear.
        Assert.False(WaitFor(Function() Shows("  Uninstallation  "), 2))
        ' The Options tab's header: past the welcome page, so a running Známky is told to end.
        Click(Title, 195, 11)
        Assert.True(WaitFor(Function() Shows("  Options  ") And Shows("Uninstall") And Shows("Back")))
        Dim memory As New ZnamkySpace.SharedMemory
        memory.Open("NORNENEX")
        ' Reaching Options writes the exit request to Známky into the shared memory, which Dispose
        ' resets after each test.
        Assert.Equal("NORNENEX:Znamky:EXIT", memory.Peek())
    End Sub
End Class
