' Drives each user-facing job of frmMain through its menus, context items and list events, and
' answers its prompts and message boxes in order with Dialogs. Each test starts from a Marks.xml
' written by Start. It then checks the menu captions and the list rows the form shows. Where the
' test closes the form, ReadMarks reads back what was saved. All tests share that file and the
' shared memory block opened as NORNENEX, which the base class clears, and parallel test runs are
' switched off for the assembly.
Imports ZnamkySpace

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Známky's jobs, one test each, through frmMain as the program opens it.
''' </summary>
Public Class ZnamkyJobs
    Inherits ZnamkyTest

    <Fact>
    Public Sub Start_ShowsSystemUsersLastYearWithMarksAndAverages()
        ' The system user has marks in two years, and only the later one, 25-26, is shown, with
        ' other users' subjects hidden. Rows keep the written order and each mark is followed by
        ' ", ". Marks 1 and 2 average 1.5, shown as "1-2". A subject without marks shows only an
        ' empty marks column.
        Dim f = Start("Adam/25-26/Fyzika:3", SystemUser & "/24-25/Dějepis:5", SystemUser & "/25-26/Matematika:1,2", SystemUser & "/25-26/Chemie:", "Zora/25-26/Biologie:4")
        Assert.Equal("Známky 1.0", f.Text)
        Assert.Equal("Uživatel: " & SystemUser, f.mnuUser.Text)
        Assert.Equal("Ročník: 25-26", f.mnuYear.Text)
        Assert.Equal({"Matematika|1, 2, |1-2", "Chemie|"}, Rows(f))
    End Sub

    <Fact>
    Public Sub Users_AddSwitchRenameRemove()
        ' No user is named like the system user, so the form opens on Adam.
        Dim f = Start("Adam/25-26/Fyzika:1")
        Using d As New Dialogs("Eva")
            f.miUserAdd.PerformClick()
            ' The add-user prompt offers the system user name as it is cased, not the upper-cased
            ' SystemUser.
            Assert.Equal({Environment.UserName}, d.Seen)
        End Using
        ' Adding a user switches to that user, who has no year and so no rows.
        Assert.Equal("Uživatel: Eva", f.mnuUser.Text)
        Assert.Empty(Rows(f))
        f.miUserSwitch.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Adam").PerformClick()
        Assert.Equal({"Fyzika|1, |1"}, Rows(f))
        Using New Dialogs("Adéla")
            f.miUserRename.PerformClick()
        End Using
        Assert.Equal("Uživatel: Adéla", f.mnuUser.Text)
        Using New Dialogs("Yes")
            f.miUserRemove.PerformClick()
        End Using
        ' Removing the current user falls back to the one left, Eva.
        Assert.Equal("Uživatel: Eva", f.mnuUser.Text)
        f.Close()
        ' Nothing of Adéla is left, and Eva, who has no year, is saved as a bare user entry.
        Assert.Equal({"Eva"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub Years_AddSwitchRenameRemove_EachUserHisOwn()
        ' Eva, the last user written, is opened on 24-25.
        Dim f = Start("Adam/24-25/Fyzika:1", "Eva/24-25/Chemie:2")
        ' The default offered for a new year is the current school year, so 2025 gives "25-26".
        Dim thisYear = Microsoft.VisualBasic.Right(Today.Year.ToString, 2) & "-" & Microsoft.VisualBasic.Right(CStr(Today.Year + 1), 2)
        Using d As New Dialogs("")
            f.miYearAdd.PerformClick()
            Assert.Equal({thisYear}, d.Seen)
        End Using
        ' Answering the prompt with nothing adds no year.
        Assert.Equal("Ročník: 24-25", f.mnuYear.Text)
        Using New Dialogs("25-26")
            f.miYearAdd.PerformClick()
        End Using
        Assert.Equal("Ročník: 25-26", f.mnuYear.Text)
        Assert.Empty(Rows(f))
        f.miYearSwitch.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "24-25").PerformClick()
        ' Back in 24-25 only Eva's Chemie shows, because Adam's 24-25 is his own.
        Assert.Equal({"Chemie|2, |2"}, Rows(f))
        Using New Dialogs("23-24")
            f.miYearRename.PerformClick()
        End Using
        Assert.Equal("Ročník: 23-24", f.mnuYear.Text)
        Using New Dialogs("Yes")
            f.miYearRemove.PerformClick()
        End Using
        ' Removing 23-24 falls back to 25-26, the one year left.
        Assert.Equal("Ročník: 25-26", f.mnuYear.Text)
        Using New Dialogs("Yes")
            f.miYearRemove.PerformClick()
        End Using
        ' With no year left there is no year to rename.
        Using d As New Dialogs("22-23")
            f.miYearRename.PerformClick()
            Assert.Equal(1, d.Left)
        End Using
        f.Close()
        ' Only Eva's years were changed and she ends with none, while Adam's year is untouched.
        Assert.Equal({"Adam/24-25/Fyzika:1", "Eva"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub Subjects_AddRemoveRenameFromMenuAndInList()
        Dim f = Start("Eva/25-26/Chemie:2")
        Using New Dialogs("Fyzika")
            f.miSubjectAdd.PerformClick()
        End Using
        ' A new subject is added after the existing one and has no marks.
        Assert.Equal({"Chemie|2, |2", "Fyzika|"}, Rows(f))
        Using New Dialogs("Fyzika 2")
            ' The menu rename acts on the subject just added, as the saved "Fyzika 2" shows.
            f.miSubjectRename.PerformClick()
        End Using
        SelectSubject(f, "Chemie")
        ' Editing the label of item 0 renames Chemie to Biologie in place, and the removal below
        ' takes that renamed row.
        Raise(f, "OnAfterLabelEdit", New LabelEditEventArgs(0, "Biologie"))
        Using New Dialogs("Yes")
            f.miSubjectRemove.PerformClick()
        End Using
        ' With no subject selected there is none to rename.
        Using d As New Dialogs("Chemie")
            f.miSubjectRename.PerformClick()
            Assert.Equal(1, d.Left)
        End Using
        Assert.Equal({"Fyzika 2|"}, Rows(f))
        f.Close()
        ' The added and renamed subject is saved with no marks.
        Assert.Equal({"Eva/25-26/Fyzika 2:"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub Marks_AddFromMenuContextDoubleClickInsert_RemoveLast()
        Dim f = Start("Eva/25-26/Chemie:1")
        SelectSubject(f, "Chemie")
        Using New Dialogs("2")
            f.miMarkAdd.PerformClick()
        End Using
        ' The mark goes to the selected subject, and 1 and 2 average 1.5, shown as "1-2".
        Assert.Equal({"Chemie|1, 2, |1-2"}, Rows(f))
        Using New Dialogs("3")
            f.ciAddMark.PerformClick()
        End Using
        Using New Dialogs("4")
            ' A double click and, below, the Insert key each open the same mark prompt.
            Raise(f, "OnDoubleClick", EventArgs.Empty)
        End Using
        Using New Dialogs("5")
            Raise(f, "OnKeyUp", New KeyEventArgs(Keys.Insert))
        End Using
        ' Marks 1 to 5 sum to 15 and average 3.0, shown as "3".
        Assert.Equal({"Chemie|1, 2, 3, 4, 5, |3"}, Rows(f))
        Using New Dialogs("Yes")
            ' Removal takes the last mark, 5, and the four left average 2.5, shown as "2-3".
            f.miMarkRemove.PerformClick()
        End Using
        Assert.Equal({"Chemie|1, 2, 3, 4, |2-3"}, Rows(f))
        ' The subject is selected again before each further removal.
        SelectSubject(f, "Chemie")
        Using New Dialogs("Yes")
            f.ciRemoveMark.PerformClick()
        End Using
        SelectSubject(f, "Chemie")
        Using New Dialogs("Yes")
            Raise(f, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        End Using
        ' The two further removals took 4 and then 3.
        Assert.Equal({"Chemie|1, 2, |1-2"}, Rows(f))
    End Sub

    <Fact>
    Public Sub Closing_SavesAllToMarksXml()
        ' With no Marks.xml each level has to be created in turn: user, year, subject, then mark.
        Dim f = Start()
        Using New Dialogs("Eva")
            f.miUserAdd.PerformClick()
        End Using
        Using New Dialogs("25-26")
            f.miYearAdd.PerformClick()
        End Using
        Using New Dialogs("Chemie")
            f.miSubjectAdd.PerformClick()
        End Using
        Using New Dialogs("1-")
            f.miMarkAdd.PerformClick()
        End Using
        f.Close()
        ' A mark with a minus is saved as it was typed.
        Assert.Equal({"Eva/25-26/Chemie:1-"}, ReadMarks(Cesta))
    End Sub

    <Fact>
    Public Sub AddDatabase_MergesAnotherMarksXmlWithoutCase()
        Dim other = Path.Combine(Path.GetTempPath(), "ZnamkyOther")
        Directory.CreateDirectory(other)
        ' The other file names Eva and Chemie in different case.
        WriteMarks(Path.Combine(other, "Marks.xml"), {"EVA/25-26/chemie:1,2,2", "EVA/25-26/Fyzika:3", "Petr/24-25/Dějepis:4"})
        Dim f = Start("Eva/25-26/Chemie:1")
        ' The answers are the file to add, a Yes to confirm and an OK for the closing message, and
        ' none is left over.
        Using d As New Dialogs(Path.Combine(other, "Marks.xml"), "Yes", "OK")
            f.miDatabase.PerformClick()
            Assert.Equal(0, d.Left)
        End Using
        ' After the merge the form shows Petr's 24-25, the last user brought in.
        Assert.Equal({"Dějepis|4, |4"}, Rows(f))
        f.Close()
        ' EVA and chemie are matched to the existing Eva and Chemie, keeping their case. Chemie
        ' ends with 1,2,2 rather than 1,1,2,2, and Fyzika and Petr are added.
        Assert.Equal({"Eva/25-26/Chemie:1,2,2", "Eva/25-26/Fyzika:3", "Petr/24-25/Dějepis:4"}, ReadMarks(Cesta))
        Directory.Delete(other, True)
    End Sub

    <Fact>
    Public Sub AddDatabase_ImportsOldZnamkyDatIntoAskedUserAndYear()
        Dim old = Path.Combine(Path.GetTempPath(), "ZnamkyOld")
        Directory.CreateDirectory(old)
        ' The second Matematika is in the year already: it is left out, and so is its mark.
        Dim records As New List(Of String) From {"""Matematika"",2,""1"",""2-""", """Fyzika"",1,""3""", """Matematika"",1,""5"""}
        records.AddRange(Enumerable.Repeat("""nic"",0", 9))
        ' Twelve lines: three subject records, each a quoted name, a mark count and the quoted
        ' marks, followed by nine records with no marks.
        File.WriteAllLines(Path.Combine(old, "Znamky.dat"), records)
        Dim f = Start("Eva/25-26/Chemie:1")
        ' The old file needs a user and a year to import into, and here both Petr and 24-25 are
        ' new.
        Using d As New Dialogs(Path.Combine(old, "Znamky.dat"), "Petr", "24-25", "Yes", "OK")
            f.miDatabase.PerformClick()
            Assert.Equal(0, d.Left)
        End Using
        f.Close()
        ' Petr's year gets Matematika with both its marks and then Fyzika, in file order, while
        ' Eva's data is unchanged.
        Assert.Equal({"Eva/25-26/Chemie:1", "Petr/24-25/Matematika:1,2-", "Petr/24-25/Fyzika:3"}, ReadMarks(Cesta))
        Directory.Delete(old, True)
    End Sub

    <Fact>
    Public Sub About_ShowsProgramVersionAndMaker()
        Dim f = Start()
        Using d As New Dialogs("OK")
            f.miAbout.PerformClick()
            ' The About box is the only dialog shown, and OK closes it.
            Assert.Equal({"Známky 1.0|ObvoZo" & vbCrLf & "Copyright © 1997-2006  Tornetia Zenravel"}, d.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ExitInSharedMemory_ClosesAndSaves()
        Dim f = Start("Eva/25-26/Chemie:1")
        Using New Dialogs("2")
            SelectSubject(f, "Chemie")
            ' The mark is added before the exit so that saving on this close path can be checked.
            f.miMarkAdd.PerformClick()
        End Using
        Dim memory As New SharedMemory
        memory.Open("NORNENEX")
        ' The EXIT command written to the shared block makes the form close itself.
        memory.Put("NORNENEX:Znamky:EXIT")
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' Pumps messages every 20 ms for at most 3 seconds, until the form is disposed.
        Do While Not f.IsDisposed And waited.ElapsedMilliseconds < 3000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' The block is cleared so that the EXIT command does not reach the forms of later tests.
        memory.ResetMemory()
        Assert.True(f.IsDisposed)
        Assert.Equal({"Eva/25-26/Chemie:1,2"}, ReadMarks(Cesta))
    End Sub
End Class
