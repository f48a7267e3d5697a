Imports System.IO

Public Class frmMain
#Region "commands"
    ''' <summary>
    ''' Holds vbNewLine, set on load, so message and prompt texts can be split over several lines.
    ''' </summary>
    Private NR As String
    ''' <summary>
    ''' Full path of Marks.xml in the program's startup folder; it is read once on load, written
    ''' back on close, and used to stop a database from being merged into itself.
    ''' </summary>
    Private Cesta As String
    ''' <summary>
    ''' Holds the user, year, subject and mark tables and the relations tbUser_tbYear,
    ''' tbYear_tbSubject and tbSubject_tbMark that every load, add and merge routine walks through.
    ''' </summary>
    Private DS As MarksDataSet
#End Region


#Region "... MainFunc ..."

    ''' <summary>
    ''' The current user, year and subject rows; the add, remove and rename routines act on these,
    ''' LoadUser and LoadYear set the first two, and a list selection sets the subject.
    ''' </summary>
    Private activeUser As DataRow
    Private activeYear As DataRow
    Private activeSubject As DataRow
    ''' <summary>
    ''' Written into uVersion of every user row this form creates, whether typed in or merged from
    ''' another database.
    ''' </summary>
    Private DatabaseVersion As Integer = 1

    'When the form loads initialize form variables.
    Public Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '...Get version number:
        ' This gets the version information
        Dim FileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        ' Displays the file version
        Me.Text = "Známky " & FileVersionInfo.FileMajorPart & "." & FileVersionInfo.FileMinorPart

        ' Must be set before any routine builds a multi-line message.
        NR = vbNewLine
        Cesta = Path.Combine(Application.StartupPath, "Marks.xml")
        DS = New MarksDataSet
        ' On a first run there is no file, so the data set stays empty and LoadUser disables
        ' everything except adding a user.
        If IsFile(Cesta) Then DS.ReadXml(Cesta)
        ' DS has to be filled before this call, because LoadUser reads tbUser and then cascades
        ' into LoadYear and LoadSubjectMarks.
        LoadUser()

        ' The shared memory is opened before the timer starts, so the first tick already has
        ' something to poll.
        ZJShareMem.Open("NORNENEX")
        timNORNENEX.Enabled = True
    End Sub

    'Handles form closing.
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Every close writes the whole data set back to the same file, so any change made in this
        ' session is saved here; rows deleted during the session are left out of the file.
        DS.WriteXml(Cesta)
        DS.Dispose()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The marks column takes the width left over by the other two columns minus 25 pixels; at
        ' the initial list width of 541 that is 541 - 70 - 140 - 25 = 306.
        chdMarks.Width = lvwMain.Width - chdGrade.Width - chdSubject.Width - 25
    End Sub

    'MenuUser
    Private Sub miUserAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUserAdd.Click
        AddUser()
    End Sub
    Private Sub miUserRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUserRemove.Click
        RemoveUser()
    End Sub
    'MenuYear
    Private Sub miYearAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miYearAdd.Click
        AddYear()
    End Sub
    Private Sub miYearRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miYearRemove.Click
        RemoveYear()
    End Sub
    'MenuSubjects
    Private Sub miSubjectAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSubjectAdd.Click
        AddSubject()
    End Sub
    Private Sub miSubjectRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSubjectRemove.Click
        RemoveSubject()
    End Sub
    'MenuMarks
    Private Sub miMarkAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miMarkAdd.Click
        AddMark()
    End Sub
    Private Sub miMarkRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miMarkRemove.Click
        RemoveMark()
    End Sub

    'ContexMenu
    Private Sub ciAddMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ciAddMark.Click
        AddMark()
    End Sub
    Private Sub ciRemoveMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ciRemoveMark.Click
        RemoveMark()
    End Sub
    Private Sub ciAddSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ciAddSubject.Click
        AddSubject()
    End Sub
    Private Sub ciRemoveSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ciRemoveSubject.Click
        RemoveSubject()
    End Sub

    'Other
    Private Sub miAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAbout.Click
        ' Shown modally, so the main form waits until it is closed.
        frmVyrobil.ShowDialog()
    End Sub
    Private Sub miDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDatabase.Click
        AddDatabase()
    End Sub

#End Region 'MAINFUNC

#Region "... Subject ..."
    Private Sub miSubjectRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSubjectRename.Click
        RenameSubject()
    End Sub
    Private Sub miYearRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miYearRename.Click
        RenameYear()
    End Sub
    Private Sub miUserRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUserRename.Click
        RenameUser()
    End Sub
#End Region

#Region "... Users ...."

    'Loads users and select the right one
    Private Sub LoadUser(Optional ByVal SelectUser As String = "")
        'select and load active user
        Dim eUser As DataRow
        ' Starts as False and becomes True only if at least one user row is read, so an empty
        ' table leaves the user-dependent menus and the list disabled.
        Dim Enabled As Boolean

        ' The list and the switch submenu are rebuilt from scratch on every call, so nothing from
        ' a previous user remains.
        lvwMain.Items.Clear()
        mnuUser.Text = "Uživatel"
        miUserSwitch.DropDownItems.Clear()
        ' With no user left none is active, so nothing acts on a removed one.
        activeUser = Nothing
        For Each rUser As DataRow In DS.Tables("tbUser").Rows
            eUser = rUser
            Dim user As New ToolStripMenuItem
            user.Text = eUser("uUser").ToString
            miUserSwitch.DropDownItems.Add(user)
            ' Every rebuilt menu entry gets the same handler, which reloads by the entry's text.
            AddHandler user.Click, AddressOf SwitchUser_Click
            ' And binds tighter than Or, so a row is chosen either when no name was asked for and
            ' it matches the Windows user name, or when it matches the asked-for name; both
            ' comparisons ignore case.
            If SelectUser = "" And LCase$(Environment.UserName) = LCase$(user.Text) Or LCase$(SelectUser) = LCase$(user.Text) Then
                activeUser = eUser
                user.Checked = True
                ' Overwriting the requested name marks that a match was found, which stops the
                ' fallback below from replacing the choice.
                SelectUser = "OK"
            End If
            Enabled = True
        Next

        miUserSwitch.Enabled = Enabled
        miUserRemove.Enabled = Enabled
        miUserRename.Enabled = Enabled
        mnuYear.Enabled = Enabled
        mnuSubject.Enabled = Enabled
        mnuMark.Enabled = Enabled
        lvwMain.Enabled = Enabled

        If Enabled Then
            ' With no match the last row read becomes active, and its entry, which is the last one
            ' in the switch menu, gets the check mark.
            If SelectUser <> "OK" Then
                activeUser = eUser
                CType(miUserSwitch.DropDownItems(miUserSwitch.DropDownItems.Count - 1), ToolStripMenuItem).Checked = True
            End If

            mnuUser.Text = "Uživatel: " & activeUser("uUser").ToString
            LoadYear()
        End If
    End Sub

    Private Sub SwitchUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The menu text is the user name, so reloading by it selects the row that was clicked.
        LoadUser(CType(sender, ToolStripMenuItem).Text)
    End Sub

    'Add new user
    Private Sub AddUser()
        ' The prompt is prefilled with the Windows user name, which LoadUser also prefers when
        ' choosing the active user.
        Dim newUser = InputBox("Vložte uživatelské jméno:", Me.Text, Environment.UserName)
        ' An empty answer, which is also what InputBox returns on Cancel, does nothing.
        If newUser = "" Then
        ElseIf existUser(newUser) Then
            ' A duplicate name, matched without regard to case, switches to the existing user
            ' instead of adding a second one.
            LoadUser(newUser)
            MessageBox.Show("Uživatel již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim importNew As DataRow = DS.Tables("tbUser").NewRow
            ' New users are stamped with the current database version.
            importNew("uVersion") = DatabaseVersion
            importNew("uUser") = newUser
            DS.Tables("tbUser").Rows.Add(importNew)
            LoadUser(newUser)
        End If
    End Sub

    'If the user name exist - return true
    Private Function existUser(ByVal User As String) As Boolean
        For Each rUser As DataRow In DS.Tables("tbUser").Rows
            ' Names are compared in lower case, so "Jan" and "JAN" count as the same user.
            If LCase$(rUser("uUser").ToString) = LCase$(User) Then
                existUser = True
                Exit For
            End If
        Next
    End Function

    'Remove user from database
    Private Sub RemoveUser()
        ' The No button is the default, so pressing Enter keeps the user.
        If MessageBox.Show("Opravdu chcete odstranit uživatele " & UCase$(activeUser("uUser").ToString) & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Else
            activeUser.Delete()
            ' With no name passed, LoadUser falls back to the Windows user name or the last
            ' remaining row.
            LoadUser()
        End If
    End Sub

    Private Sub RenameUser()
        Dim newUser = InputBox("Vložte jiné uživatelské jméno:", Me.Text, activeUser("uUser").ToString)
        If newUser = "" Then
        ElseIf existUser(newUser) Then
            LoadUser(newUser)
            MessageBox.Show("Uživatel již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' Renaming edits the row in place, so the user's years, subjects and marks stay
            ' attached to it.
            activeUser("uUser") = newUser
            LoadUser(newUser)
        End If
    End Sub
#End Region

#Region "... Year ..."

    'Loads year and select the right one
    Private Sub LoadYear(Optional ByVal SelectYear As String = "")
        'select and load active year
        Dim eYear As DataRow
        ' Same role as in LoadUser: False unless the active user has at least one year.
        Dim Enabled As Boolean

        lvwMain.Items.Clear()
        mnuYear.Text = "Ročník"
        miYearSwitch.DropDownItems.Clear()
        ' With no year none is active, so nothing acts on another user's year.
        activeYear = Nothing
        ' Only the active user's years are listed, taken through the user-to-year relation.
        For Each rYear As DataRow In activeUser.GetChildRows("tbUser_tbYear")
            eYear = rYear
            Dim year As New ToolStripMenuItem
            year.Text = eYear("yYear").ToString
            miYearSwitch.DropDownItems.Add(year)
            AddHandler year.Click, AddressOf SwitchYear_Click
            ' Unlike LoadUser there is no preference for a default name; with no requested name
            ' the last year read becomes active.
            If LCase$(SelectYear) = LCase$(year.Text) Then
                activeYear = eYear
                year.Checked = True
                SelectYear = "OK"
            End If
            Enabled = True
        Next
        miYearSwitch.Enabled = Enabled
        miYearRemove.Enabled = Enabled
        miYearRename.Enabled = Enabled
        mnuSubject.Enabled = Enabled
        mnuMark.Enabled = Enabled
        lvwMain.Enabled = Enabled

        If Enabled Then
            ' Falls back to the last year, and its entry, the last one in the switch menu, is
            ' checked.
            If SelectYear <> "OK" Then
                activeYear = eYear
                CType(miYearSwitch.DropDownItems(miYearSwitch.DropDownItems.Count - 1), ToolStripMenuItem).Checked = True
            End If

            mnuYear.Text = "Ročník: " & activeYear("yYear").ToString
            LoadSubjectMarks()
        End If
    End Sub

    Private Sub SwitchYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadYear(CType(sender, ToolStripMenuItem).Text)
    End Sub

    'Add new year
    Private Sub AddYear()
        ' The default is the last two digits of this year and of next year joined by a hyphen, so
        ' a year ending in 99 gives "99-00".
        Dim newYear = InputBox("Vložte školní rok:", Me.Text, Microsoft.VisualBasic.Right(Today.Year.ToString, 2) & "-" & Microsoft.VisualBasic.Right(CStr(Today.Year + 1), 2))
        If newYear = "" Then
            'no year specified - exit
        ElseIf existYear(newYear) Then
            LoadYear(newYear)
            MessageBox.Show("Ročník již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim importNew As DataRow = DS.Tables("tbYear").NewRow
            ' The new year hangs under the active user through yuID, so it appears only in that
            ' user's year list.
            importNew("yuID") = activeUser("uID")
            importNew("yYear") = newYear
            DS.Tables("tbYear").Rows.Add(importNew)
            LoadYear(newYear)
        End If
    End Sub

    'If the year exists - return true
    Private Function existYear(ByVal eYear As String) As Boolean
        For Each rYear As DataRow In activeUser.GetChildRows("tbUser_tbYear")
            ' Year names are compared exactly, with case kept, unlike user and subject names.
            If rYear("yYear").ToString = eYear Then
                existYear = True
                Exit For
            End If
        Next
    End Function

    'Remove year from database
    Private Sub RemoveYear()
        If MessageBox.Show("Opravdu chcete odstranit ročník " & activeYear("yYear").ToString & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Else
            ' After the delete, LoadYear falls back to the last remaining year of the user.
            activeYear.Delete()
            LoadYear()
        End If
    End Sub

    'Rename year
    Private Sub RenameYear()
        Dim newYear = InputBox("Vložte jiný školní rok:", Me.Text, activeYear("yYear").ToString)
        If newYear = "" Then
            'no year specified - exit
        ElseIf existYear(newYear) Then
            LoadYear(newYear)
            MessageBox.Show("Ročník již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            activeYear("yYear") = newYear
            LoadYear(newYear)
        End If
    End Sub
#End Region

#Region "... Subject&Mark ..."
    'Load Subject and Marks
    Private Sub LoadSubjectMarks(Optional ByVal SelectSubject As String = "")
        ' Subject and mark actions start disabled and are enabled again only by a selection in the
        ' list.
        miSubjectRemove.Enabled = False
        miSubjectRename.Enabled = False
        ciRemoveSubject.Enabled = False
        ciAddMark.Enabled = False
        ciRemoveMark.Enabled = False
        mnuMark.Enabled = False

        lvwMain.Items.Clear()

        ' Each subject of the active year becomes one row: name, then marks, then the mark for
        ' their average.
        For Each rSubject As DataRow In activeYear.GetChildRows("tbYear_tbSubject")
            Dim Total As Single = 0
            Dim subItem As New ListViewItem
            subItem.Text = rSubject("sSubject").ToString
            ' The marks column is created empty so that the loop below can append to it.
            subItem.SubItems.Add("")
            For Each rMark As DataRow In rSubject.GetChildRows("tbSubject_tbMark")
                Dim Znam As String = rMark("mMark").ToString
                ' Marks are listed in the order the relation returns them, each followed by a
                ' comma and space, for example "1, 2+, ".
                subItem.SubItems(1).Text = subItem.SubItems(1).Text & Znam & ", "
                Total += getMarkNum(Znam)
            Next

            ' The average is the sum of the numeric values divided by the number of marks; with no
            ' marks Total stays 0 and the result column is left out. For "1" and "2" it is 3 / 2 =
            ' 1.5, shown as "1-2".
            If Total > 0 Then subItem.SubItems.Add(getMarkSign(Total / rSubject.GetChildRows("tbSubject_tbMark").Length))
            ' Passing a subject name keeps that subject selected after the reload, which also runs
            ' the selection handler and enables the mark actions again.
            If LCase$(subItem.Text) = LCase$(SelectSubject) Then subItem.Selected = True
            lvwMain.Items.Add(subItem)
        Next
        ' An empty year leaves the list disabled.
        lvwMain.Enabled = lvwMain.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Turns a mark string into a number on the 1 to 5 scale: a plus lowers the number by a
    ''' quarter, a minus raises it by a quarter, and a range between two numbers gives the half
    ''' point, so "2+" is 1.75, "2-" is 2.25 and "2-3" is 2.5.
    ''' </summary>
    Private Function getMarkNum(ByVal Znam As String) As Single
        If Znam = "1-" Then
            getMarkNum = 1.25
        ElseIf Znam = "1-2" Then
            getMarkNum = 1.5
        ElseIf Znam = "2+" Then
            getMarkNum = 1.75
        ElseIf Znam = "2-" Then
            getMarkNum = 2.25
        ElseIf Znam = "2-3" Then
            getMarkNum = 2.5
        ElseIf Znam = "3+" Then
            getMarkNum = 2.75
        ElseIf Znam = "3-" Then
            getMarkNum = 3.25
        ElseIf Znam = "3-4" Then
            getMarkNum = 3.5
        ElseIf Znam = "4+" Then
            getMarkNum = 3.75
        ElseIf Znam = "4-" Then
            getMarkNum = 4.25
        ElseIf Znam = "4-5" Then
            getMarkNum = 4.5
        ElseIf Znam = "5+" Then
            getMarkNum = 4.75
        Else
            ' Plain "1" to "5" fall through to here and are converted straight from the string to
            ' the number.
            getMarkNum = Znam
        End If
    End Function

    ''' <summary>
    ''' Turns an average back into a mark string by looking at the first digit after the decimal
    ''' point, taken as the third character of the number's text, which assumes a one-digit whole
    ''' part.
    ''' </summary>
    Private Function getMarkSign(ByVal Number As Single) As String
        ' Whole numbers have text shorter than three characters, for example "2", and are returned
        ' as they are.
        If Len(CStr(Number)) < 3 Then
            getMarkSign = CInt(Number)
        Else
            Dim Part As String = Mid(Number, 3, 1)
            ' A digit of 8 or 9 rounds up to the next whole mark: 2.8 gives "3".
            If CInt(Part) >= 8 Then
                getMarkSign = CInt(Number)
            ElseIf CInt(Part) < 8 And CInt(Part) > 5 Then
                ' A digit of 6 or 7 rounds up with a plus: 1.75 gives "2+" and 2.6 gives "3+".
                getMarkSign = CInt(Number) & "+"
            ElseIf CInt(Part) = 5 Then
                ' A digit of 5 gives the range between the two neighbours: 1.5 gives 1 and 2, so
                ' "1-2".
                getMarkSign = CInt(Number - 0.5) & "-" & CInt(Number - 0.5) + 1
            ElseIf CInt(Part) < 5 And CInt(Part) > 2 Then
                ' A digit of 3 or 4 rounds down with a minus: 2.3 gives "2-".
                getMarkSign = CInt(Number) & "-"
            Else
                ' Digits 0 to 2 round down to the whole mark: 2.25 gives "2".
                getMarkSign = CInt(Number)
            End If
        End If
    End Function

    Private Sub AddSubject()
        ' An empty answer or Cancel does nothing; a name already in the active year, compared
        ' without case, is refused.
        Dim newSubject = InputBox("Vložte studijní předmět:", Me.Text)
        If newSubject = "" Then
        ElseIf existSubject(newSubject) Then
            MessageBox.Show("Předmět již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim importNew As DataRow = DS.Tables("tbSubject").NewRow
            ' The subject hangs under the active year through syID.
            importNew("syID") = activeYear("yID")
            importNew("sSubject") = newSubject
            DS.Tables("tbSubject").Rows.Add(importNew)
            LoadSubjectMarks(newSubject)
        End If
    End Sub

    Private Function existSubject(ByVal Subject As String) As Boolean
        For Each rSubject As DataRow In activeYear.GetChildRows("tbYear_tbSubject")
            If LCase$(rSubject("sSubject").ToString) = LCase$(Subject) Then
                existSubject = True
                Exit For
            End If
        Next
    End Function

    Private Sub RemoveSubject()
        If MessageBox.Show("Opravdu chcete odstranit předmět " & UCase$(activeSubject("sSubject").ToString) & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Else
            activeSubject.Delete()
            LoadSubjectMarks()
        End If
    End Sub

    Private Sub RenameSubject()
        Dim newSubject = InputBox("Vložte jiný název předmětu:", Me.Text, activeSubject("sSubject").ToString)
        If newSubject = "" Then
        ElseIf existSubject(newSubject) Then
            MessageBox.Show("Předmět již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            activeSubject("sSubject") = newSubject
            LoadSubjectMarks(newSubject)
        End If
    End Sub

    'Add grade to the selected (active) subject
    Private Sub AddMark()
        Dim newMark As String
' Loops back to the prompt until the input is a valid mark or empty.
Start:  newMark = InputBox("Vložte novou známku z vybraného předmětu:" & NR & NR & "Čísla 1 až 5 se znaky ´+´ a ´-´ před číslem nebo znakem ´-´ mezi čísly.", Me.Text)
        If newMark = "" Then Exit Sub
        ' Only the strings accepted by IsThisMark are stored, so getMarkNum always receives one of
        ' the forms it knows.
        If Not IsThisMark(newMark) Then
            GoTo Start
        End If

        Dim importNew As DataRow = DS.Tables("tbMark").NewRow
        ' The mark hangs under the subject last selected in the list.
        importNew("msID") = activeSubject("sID")
        importNew("mMark") = newMark
        DS.Tables("tbMark").Rows.Add(importNew)
        ' Reloading by the subject's name keeps it selected, so several marks can be added to it
        ' in a row.
        LoadSubjectMarks(activeSubject("sSubject").ToString)
    End Sub

    'Retruns true if the string is possible mark
    Private Function IsThisMark(ByVal Mark As String) As Boolean
        ' Accepts exactly seventeen strings, the plain numbers 1 to 5 and the twelve plus, minus
        ' and range forms; any other text, including one with spaces, returns the default False.
        If Mark = "1-" _
            Or Mark = "1-2" _
            Or Mark = "2+" _
            Or Mark = "2-" _
            Or Mark = "2-3" _
            Or Mark = "3+" _
            Or Mark = "3-" _
            Or Mark = "3-4" _
            Or Mark = "4+" _
            Or Mark = "4-" _
            Or Mark = "4-5" _
            Or Mark = "5+" _
            Or Mark = "1" _
            Or Mark = "2" _
            Or Mark = "3" _
            Or Mark = "4" _
            Or Mark = "5" _
            Then Return True
    End Function

    'Remove the last grade from the selected subject
    Private Sub RemoveMark()
        If MessageBox.Show("Opravdu chcete odebrat poslední známku z vybraného předmětu " & activeSubject("sSubject").ToString & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
        Else
            ' The last mark is the one at the highest index of the subject's child rows, in the
            ' order the relation returns them.
            Dim lastIndex As Integer = activeSubject.GetChildRows("tbSubject_tbMark").Length - 1
            activeSubject.GetChildRows("tbSubject_tbMark")(lastIndex).Delete()
            LoadSubjectMarks()
        End If
    End Sub
#End Region


#Region "... ListView ..."
    Private Sub lvwMain_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvwMain.AfterLabelEdit
        ' Label is Nothing when editing ends without a change, so there is nothing to store.
        If e.Label Is Nothing Then Exit Sub

        ' Cancelling the edit puts the old name back in the list when the new name already exists
        ' in the active year.
        If existSubject(e.Label) Then
            MessageBox.Show("Předmět již existuje.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.CancelEdit = True
        Else
            ' The edited text goes into the row of the selected subject; the list item already
            ' shows the new text, so no reload is done.
            activeSubject("sSubject") = e.Label
        End If
    End Sub

    Private Sub lvwMain_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwMain.DoubleClick
        ' Double-clicking a subject is a shortcut for adding a mark to it.
        AddMark()
    End Sub

    'Enable/disable menu item according to selection
    Private Sub lvwMain_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvwMain.ItemSelectionChanged
        ' The handler runs for both selection and deselection, so the subject and mark actions
        ' follow whether an item is selected.
        Dim selected As Boolean = e.IsSelected
        miSubjectRemove.Enabled = selected
        miSubjectRename.Enabled = selected
        mnuMark.Enabled = selected
        ciRemoveSubject.Enabled = selected
        ciAddMark.Enabled = selected
        ciRemoveMark.Enabled = selected
        If selected Then
            ' Removing a mark is allowed only when the subject's marks column is not empty.
            selected = e.Item.SubItems(1).Text <> ""
            miMarkRemove.Enabled = selected
            ciRemoveMark.Enabled = selected

            ' The active subject is found by an exact, case-sensitive match of the item text
            ' against the subject names of the active year.
            For Each rSubject As DataRow In activeYear.GetChildRows("tbYear_tbSubject")
                If rSubject("sSubject").ToString = e.Item.Text Then
                    activeSubject = rSubject
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub lvwMain_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwMain.KeyUp
        ' Insert adds and Delete removes a mark, each only when the matching context menu item is
        ' enabled, so they obey the same rules as the menu.
        Select Case e.KeyData
            Case Keys.Insert
                If ciAddMark.Enabled Then AddMark()
            Case Keys.Delete
                If ciRemoveMark.Enabled Then RemoveMark()
        End Select
    End Sub
#End Region

#Region "... Database ..."
    'Load a dataBase
    Private Sub AddDatabase()
        Dim openDialog As New OpenFileDialog
        ' Only files named Znamky.dat or Marks.xml can be chosen, and they must exist.
        openDialog.Filter = "Databáze Známky |Znamky.dat;Marks.xml"
        openDialog.CheckFileExists = True
        openDialog.Title = "Otevřete databázi k přidání"
        If openDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then
        Else
            ' Merging the open database into itself is refused; the paths are compared without
            ' case.
            If LCase$(openDialog.FileName) = LCase$(Cesta) Then
                MessageBox.Show("Do této databáze se bude přidávat." & NR & Cesta, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The file name picks the reader: Marks.xml is merged as XML, and any other file,
            ' which the filter limits to Znamky.dat, is read as the old text format.
            Select Case LCase$(GetName(openDialog.FileName))
                Case "marks.xml"
                    AddNewDatabase(openDialog.FileName)
                Case Else
                    AddOldDatabase(openDialog.FileName)
            End Select

        End If
    End Sub

    'Add records from old database
    Private Sub AddOldDatabase(ByVal DataFullName As String)

        ' The old format has no user or year, so the user is asked for both; AddUser and AddYear
        ' leave the new or existing entries active for the import.
        AddUser()
        If IsNothing(activeUser) Then
            Exit Sub
        End If
        AddYear()
        ' Stops when no year could be made active, for example when the user has no years and the
        ' prompt was left empty.
        If IsNothing(activeYear) Then Exit Sub
        ' The target user and year are shown before anything is read from the file.
        If MessageBox.Show("Databáze bude přidána do:" & NR & "uživatel: " & activeUser("uUser").ToString & NR & "ročník: " & activeYear("yYear").ToString & NR & "Chcete pokračovat?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub


        'add engine 
        Dim Predmet As String = ""
        Dim Znamka As String = ""
        Dim Pocet As Integer
        ' File number 1 is used for the whole read and closed after the loop, also when a read
        ' fails.
        FileOpen(1, DataFullName, OpenMode.Input)
        Try
            ' The old format is read as twelve records, each a subject name followed by a mark count
            ' and then that many marks.
            For i As Integer = 0 To 11
                Input(1, Predmet)
                Input(1, Pocet)
                ' A subject name of "nic" is skipped without creating a subject.
                If Predmet <> "nic" And IsNumeric(Pocet) Then
                    ' Only subjects not yet in the active year are created, together with their marks;
                    ' the marks of one that exists are read and left out.
                    Dim newSubject As DataRow = Nothing
                    If Not existSubject(Predmet) Then
                        newSubject = DS.Tables("tbSubject").NewRow
                        newSubject("syID") = activeYear("yID")
                        newSubject("sSubject") = Predmet
                        DS.Tables("tbSubject").Rows.Add(newSubject)
                    End If

                    If Pocet > 0 Then
                        For q As Integer = 1 To Pocet
                            Input(1, Znamka)
                            If IsThisMark(Znamka) And newSubject IsNot Nothing Then
                                Dim importNew As DataRow = DS.Tables("tbMark").NewRow
                                ' The marks take the subject's sID as it stands once the subject
                                ' row has been added to the table.
                                importNew("msID") = newSubject("sID")
                                importNew("mMark") = Znamka
                                DS.Tables("tbMark").Rows.Add(importNew)
                            End If
                        Next
                    End If
                End If
            Next
        Finally
            FileClose(1)
        End Try
        ' Reloading afterwards shows the imported subjects under the user that LoadUser selects.
        '--------------
        LoadUser()

        MessageBox.Show("Databáze přidána.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    'Add records from another XML database
    Private Sub AddNewDatabase(ByVal DataFullName As String)
        If MessageBox.Show("Položky, které nejsou v databázi:" & NR & Cesta & NR & "Budou přidány z databáze:" & NR & DataFullName & NR & "Chcete pokračovat?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The other file is read into its own data set, so nothing reaches DS until the merge
        ' loops copy it.
        Dim addDS As New MarksDataSet
        Dim importSettings As New System.Xml.XmlReaderSettings
        ' DTD processing is prohibited and no resolver is set, so the reader loads no external
        ' resources while reading the chosen file.
        importSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        importSettings.XmlResolver = Nothing
        Using importReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(DataFullName, importSettings)
            addDS.ReadXml(importReader)
        End Using

        ' Merges level by level, user, then year, then subject, then mark, matching names without
        ' regard to case and creating whatever is missing in this database.
        For Each rUser As DataRow In addDS.Tables("tbUser").Rows
            'hledam shodu uživatele v database
            Dim userHit As Boolean = False
            Dim mUser As DataRow
            ' Looks for a user with the same name here; if there is none, a new user row is
            ' created below with the current database version.
            For Each tmp As DataRow In DS.Tables("tbUser").Rows
                If LCase$(tmp("uUser").ToString) = LCase$(rUser("uUser").ToString) Then
                    userHit = True
                    mUser = tmp
                    Exit For
                End If
            Next
            'pokud neexistuje, pridam
            If Not userHit Then
                mUser = DS.Tables("tbUser").NewRow
                mUser("uVersion") = DatabaseVersion
                mUser("uUser") = rUser("uUser").ToString
                DS.Tables("tbUser").Rows.Add(mUser)
            End If

            ' Years are matched only among the matched user's years, so the same year under two
            ' users stays separate.
            For Each rYear As DataRow In rUser.GetChildRows("tbUser_tbYear")
                Dim yearHit As Boolean = False
                Dim mYear As DataRow
                For Each rY As DataRow In mUser.GetChildRows("tbUser_tbYear")
                    If LCase$(rY("yYear").ToString) = LCase$(rYear("yYear").ToString) Then
                        yearHit = True
                        mYear = rY
                        Exit For
                    End If
                Next
                If Not yearHit Then
                    mYear = DS.Tables("tbYear").NewRow
                    mYear("yuID") = mUser("uID")
                    mYear("yYear") = rYear("yYear")
                    DS.Tables("tbYear").Rows.Add(mYear)
                End If

                ' Subjects are matched only inside the matched year.
                For Each rSubject As DataRow In rYear.GetChildRows("tbYear_tbSubject")
                    Dim subjectHit As Boolean = False
                    Dim mSubject As DataRow
                    For Each rS As DataRow In mYear.GetChildRows("tbYear_tbSubject")
                        If LCase$(rS("sSubject").ToString) = LCase$(rSubject("sSubject").ToString) Then
                            subjectHit = True
                            mSubject = rS
                            Exit For
                        End If
                    Next

                    If Not subjectHit Then
                        mSubject = DS.Tables("tbSubject").NewRow
                        mSubject("syID") = mYear("yID")
                        mSubject("sSubject") = rSubject("sSubject")
                        DS.Tables("tbSubject").Rows.Add(mSubject)
                    End If

                    ' A mark is copied only if the target subject has no mark with the same text
                    ' left; each target mark stands for one source mark.
                    Dim mMarks As New ArrayList(mSubject.GetChildRows("tbSubject_tbMark"))
                    For Each rMark As DataRow In rSubject.GetChildRows("tbSubject_tbMark")
                        Dim markHit As Boolean = False
                        Dim mMark As DataRow
                        ' Only the target's marks from before the merge are looked at, and a matched
                        ' one is taken out; source marks 1, 1, 2 into a subject with 1 give 1, 1, 2.
                        For Each rM As DataRow In mMarks
                            If LCase$(rM("mMark").ToString) = LCase$(rMark("mMark").ToString) Then
                                markHit = True
                                mMark = rM
                                Exit For
                            End If
                        Next
                        If markHit Then mMarks.Remove(mMark)
                        If Not markHit Then
                            mMark = DS.Tables("tbMark").NewRow
                            mMark("msID") = mSubject("sID")
                            mMark("mMark") = rMark("mMark")
                            DS.Tables("tbMark").Rows.Add(mMark)
                        End If

                    Next
                Next
            Next
        Next
        ' Rebuilds the whole view, since any user, year or subject may have gained rows.
        LoadUser()

        MessageBox.Show("Databáze přidána.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "... Functions ..."
    ''' <summary>
    ''' Returns False for an empty path without touching the disk.
    ''' </summary>
    Public Function IsFile(ByVal File As String) As Boolean
        If File = "" Then Exit Function
        Dim NewFile As New System.IO.FileInfo(File)
        IsFile = NewFile.Exists
    End Function

    'Kill file - return true od false
    Public Function KillFile(ByVal File As String, Optional ByVal Info As Boolean = True) As Boolean
        ' An empty path returns False without touching the disk.
        If File = "" Then Exit Function
        Dim NewFile As New System.IO.FileInfo(File)

        Try
            If NewFile.Exists Then NewFile.Delete()
            KillFile = True
        Catch ex As Exception
            ' When Info is True a failed delete is reported in a message box instead of raising
            ' the exception; either way it returns False.
            If Info Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, ex.Source)
        End Try
    End Function
    'Return file/folder name from "dirPath"
    Public Function GetName(ByRef dPath As String) As String
        If dPath = "" Then Return ""
        ' The file or folder name is the text after the last separator: "C:\data\Marks.xml" gives
        ' "Marks.xml".
        Dim Temp() As String = dPath.Split("\"c, "/"c)
        GetName = Temp(UBound(Temp))
    End Function
    'Return path from "dirPath" with or without "\" end sign
    Public Function GetPath(ByRef dPath As String) As String
        If dPath = "" Then Return ""
        ' Keeps everything before the last backslash, without the backslash: "C:\data\Marks.xml"
        ' gives "C:\data".
        GetPath = Microsoft.VisualBasic.Left(dPath, dPath.LastIndexOf("\"))
    End Function

#End Region
    ''' <summary>
    ''' Stays True until the first exception while polling; after that the timer keeps ticking but
    ''' no longer reads the shared memory.
    ''' </summary>
    Dim nornenexSMok As Boolean = True
    ''' <summary>
    ''' Opened under the name NORNENEX in the Load handler and polled once a second by the timer
    ''' below.
    ''' </summary>
    Dim ZJShareMem As New SharedMemory
    Private Sub timNORNENEX_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timNORNENEX.Tick
        If nornenexSMok = True Then
            Try
                If ZJShareMem.DataExists Then
                    ' The exact text "NORNENEX:Znamky:EXIT" closes the form, which also saves the
                    ' data through the FormClosed handler.
                    If ZJShareMem.Peek() = "NORNENEX:Znamky:EXIT" Then
                        Me.Close()
                    End If
                End If
            Catch ex As Exception
                ' Any error while reading turns the check off for the rest of the session instead
                ' of showing an error every second.
                nornenexSMok = False
            End Try
        End If
    End Sub
End Class
