''' <summary>
''' The checks and branches that the uninstaller's jobs rest on.
''' </summary>
Public Class UninstallRules
    Inherits UninstallTest

    ''' <summary>
    ''' A missing install folder, a missing Znamky.exe, and one of another version.
    ''' </summary>
    <Theory>
    <InlineData("folder")>
    <InlineData("Znamky.exe")>
    <InlineData("version")>
    Public Sub Start_WithoutTheInstalledVersion_ShowsErrorAndEnds(ByVal missing As String)
        Dim znamky As String = Path.Combine(Install, "Znamky.exe")
        If missing = "Znamky.exe" Then File.Delete(znamky)
        ' For "version", Znamky.exe is overwritten by another file of the build, which carries
        ' another version.
        If missing = "version" Then File.Copy(Path.Combine(Install, "System.Memory.dll"), znamky, True)
        ' For "folder", the uninstaller gets a path under Root that is never created.
        Dim uninstaller As Process = Start(If(missing = "folder", Path.Combine(Root, "none"), Install))
        Assert.True(WaitFor(Function() Shows("Uninstall") And Shows("OK")))
        Click("OK")
        Assert.True(uninstaller.WaitForExit(10000))
        ' After the error box, the wizard itself must never have shown.
        Assert.False(Shows(Title))
    End Sub

    <Fact>
    Public Sub Start_UnderCzechLocale_ChoosesCzech()
        ' A Czech LANG alone, with LC_ALL removed by Run, makes the wizard start in Czech.
        Start(lang:="cs_CZ.UTF-8")
        Assert.True(WaitFor(Function() Shows(" Odebrat Známky 1.0.0")))
    End Sub

    <Fact>
    Public Sub Uninstall_WhenTheBackupFails_SaysNotRemoved()
        ' A database is needed, or the backup choice is hidden.
        ZnamkyTest.WriteMarks(Path.Combine(Install, "Marks.xml"), {"Eva/25-26/Chemie:1"})
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        Click("I want backup database files to this destination:")
        Click("Browse...")
        ' The same tree row as in the jobs test chooses HOME.
        Click("Browse For Folder", 100, 102)
        Click("OK")
        ' The chosen folder, HOME, is gone when the backup starts.
        Directory.Delete(Home, True)
        Click("Uninstall")
        Assert.True(WaitFor(Function() Shows("Click on button END.")))
        ' Log reads the uninstall page's text box through the clipboard.
        Dim text As String = Log()
        Assert.Contains("Software Známky was not removed completely.", text)
        Assert.DoesNotContain("was removed from your computer", text)
        ' The failed backup leaves the program files in place.
        Assert.True(File.Exists(Path.Combine(Install, "Znamky.exe")))
    End Sub

    <Fact>
    Public Sub Options_WithoutDatabases_HidesTheirChoices()
        Start()
        Assert.True(WaitFor(Function() Shows(Title)))
        Click("Next")
        Click("Next")
        ' No Marks.xml was written, as the constructor skips it when copying the build.
        Assert.True(WaitFor(Function() Shows("Software Známky does not contain database files.")))
        Assert.False(Shows("I want to remove database files") Or Shows("I want backup database files to this destination:") Or Shows("Browse..."))
    End Sub
End Class
