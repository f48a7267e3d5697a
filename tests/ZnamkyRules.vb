' Checks the edge cases behind frmMain's jobs: which items are enabled at start, which user is
' opened, refused names and marks, the average column's rounding and where adding a database
' stops. Each test uses the base class to write Marks.xml, open the form and answer its dialogs in
' order. Several tests then read the file back to show that a refused step changed nothing.
Imports ZnamkySpace

''' <summary>
''' The rules, branches and refusals that Známky's jobs rest on.
''' </summary>
Public Class ZnamkyRules
    Inherits ZnamkyTest

    <Fact>
    Public Sub Start_WithoutFile_EnablesOnlyAddingAUser()
        ' The constructor has deleted Marks.xml, so the form starts with no user at all.
        Dim f = Start()
        Assert.True(f.miUserAdd.Enabled)
        Assert.False(f.miUserSwitch.Enabled Or f.miUserRemove.Enabled Or f.miUserRename.Enabled Or f.mnuYear.Enabled Or f.mnuSubject.Enabled Or f.mnuMark.Enabled Or f.lvwMain.Enabled)
    End Sub

    <Fact>
    Public Sub Start_WithoutUserNamedLikeSystem_TakesTheLast()
        ' Neither user is named like the system user, so Zora, the last one written, is opened.
        Dim f = Start("Adam/25-26/Fyzika:3", "Zora/24-25/Biologie:4")
        Assert.Equal("Uživatel: Zora", f.mnuUser.Text)
        ' Zora is the second entry of the switch menu, and that entry is the checked one.
        Assert.True(CType(f.miUserSwitch.DropDownItems(1), ToolStripMenuItem).Checked)
    End Sub

    <Fact>
    Public Sub Users_EmptyAnswerNo_ExistingNameInAnyCaseSwitchesWithWarning_RenameToExistingRefused()
        Dim f = Start("Adam/25-26/Fyzika:1", "Eva/25-26/Chemie:2")
        ' An empty name adds no user, and answering No below keeps the current one.
        Using New Dialogs("")
            f.miUserAdd.PerformClick()
        End Using
        Using New Dialogs("No")
            f.miUserRemove.PerformClick()
        End Using
        ' A name that matches an existing user in any case is not added, and after the warning the
        ' form switches to that user, Adam.
        Using d As New Dialogs("aDAM", "OK")
            f.miUserAdd.PerformClick()
            Assert.Equal("Uživatel již existuje.", d.Seen(1))
        End Using
        Assert.Equal("Uživatel: Adam", f.mnuUser.Text)
        Using d As New Dialogs("EVA", "OK")
            ' Renaming Adam to Eva's name, again in other case, is refused with the same warning.
            f.miUserRename.PerformClick()
            Assert.Equal("Uživatel již existuje.", d.Seen(1))
        End Using
        f.Close()
        ' None of the steps changed the file.
        Assert.Equal({"Adam/25-26/Fyzika:1", "Eva/25-26/Chemie:2"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub Subjects_ExistingNameRefusedFromMenuAndInList()
        Dim f = Start("Eva/25-26/Chemie:2", "Eva/25-26/Fyzika:")
        ' The warning is the second dialog, after the name prompt.
        Using d As New Dialogs("CHEMIE", "OK")
            f.miSubjectAdd.PerformClick()
            Assert.Equal("Předmět již existuje.", d.Seen(1))
        End Using
        SelectSubject(f, "Fyzika")
        ' Renaming Fyzika, item 1, to chemie in the list is refused, and the edit is cancelled so
        ' the label stays Fyzika.
        Dim edit As New LabelEditEventArgs(1, "chemie")
        Using d As New Dialogs("OK")
            Raise(f, "OnAfterLabelEdit", edit)
            Assert.Equal({"Předmět již existuje."}, d.Seen)
        End Using
        Assert.True(edit.CancelEdit)
        f.Close()
        Assert.Equal({"Eva/25-26/Chemie:2", "Eva/25-26/Fyzika:"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub Marks_OnlyValidFormsTaken_PromptComesBack()
        Dim f = Start("Eva/25-26/Chemie:")
        SelectSubject(f, "Chemie")
        ' With no marks there is nothing to remove.
        Assert.False(f.miMarkRemove.Enabled)
        ' Each of the first five answers is refused and the prompt comes back, until 4-5 is taken,
        ' so all six answers are used.
        Using d As New Dialogs("6", "1+", " 2", "2 -3", "5-", "4-5")
            f.miMarkAdd.PerformClick()
            Assert.Equal(0, d.Left)
        End Using
        Assert.Equal({"Chemie|4-5, |4-5"}, Rows(f))
    End Sub

    ''' <summary>
    ''' The average mark: a whole number, and a first decimal digit of 8 or 9, 6 or 7, 5, 3 or 4,
    ''' and 0 to 2.
    ''' </summary>
    <Theory>
    <InlineData("2,4", "3")>
    <InlineData("3,3,3,3,2", "3")>
    <InlineData("2-3,3", "3+")>
    <InlineData("2,3", "2-3")>
    <InlineData("2,2,3", "2-")>
    <InlineData("1-,1", "1")>
    Public Sub Marks_AverageColumn(ByVal marks As String, ByVal average As String)
        ' Marks 2 and 4 average 3.0, shown as "3". Marks 3,3,3,3,2 give 14/5 = 2.8, first decimal
        ' 8, shown as "3". Marks 2,2,3 give 7/3 = 2.33, first decimal 3, shown as "2-". Marks 2
        ' and 3 give 2.5, shown as "2-3".
        Dim f = Start("Eva/25-26/Chemie:" & marks)
        Assert.Equal(average, f.lvwMain.Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub AddDatabase_OldFileNotImportedWithoutUserOrYear()
        Dim old = Path.Combine(Path.GetTempPath(), "ZnamkyOld")
        Directory.CreateDirectory(old)
        File.WriteAllLines(Path.Combine(old, "Znamky.dat"), Enumerable.Repeat("""nic"",0", 12))
        Dim f = Start("Eva/25-26/Chemie:1")
        ' A new user, and the year prompt left empty.
        Using d As New Dialogs(Path.Combine(old, "Znamky.dat"), "Petr", "", "Yes", "OK")
            f.miDatabase.PerformClick()
            Assert.Equal(2, d.Left)
        End Using
        Using New Dialogs("Yes", "Yes")
            ' Two removals are needed, so Petr stays added even though nothing was imported.
            f.miUserRemove.PerformClick()
            f.miUserRemove.PerformClick()
        End Using
        ' No user left, and the user prompt left empty.
        Using d As New Dialogs(Path.Combine(old, "Znamky.dat"), "", "24-25", "Yes", "OK")
            f.miDatabase.PerformClick()
            Assert.Equal(3, d.Left)
        End Using
        Directory.Delete(old, True)
    End Sub

    <Fact>
    Public Sub AddDatabase_TheOpenFileItselfRefusedWithWarning()
        Dim f = Start("Eva/25-26/Chemie:1")
        ' Choosing the open Marks.xml itself brings a single warning that names it, and the file
        ' stays unchanged.
        Using d As New Dialogs(Cesta, "OK")
            f.miDatabase.PerformClick()
            Assert.Equal({"Do této databáze se bude přidávat." & vbNewLine & Cesta}, d.Seen)
        End Using
        f.Close()
        Assert.Equal({"Eva/25-26/Chemie:1"}, ReadMarks(Cesta))
    End Sub
End Class
