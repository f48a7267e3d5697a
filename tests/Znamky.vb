Imports ZnamkySpace

''' <summary>
''' Opens Známky's frmMain on a Marks.xml beside the running program, as its start does, and reads
''' back what it shows and what it saved. Marks.xml lies where frmMain looks for it: the test
''' host's folder (MONO_IOMAP=all maps its backslash).
''' </summary>
Public MustInherit Class ZnamkyTest
    Implements IDisposable

    Protected ReadOnly Cesta As String = Path.Combine(Application.StartupPath, "Marks.xml")
    Protected ReadOnly SystemUser As String = UCase$(Environment.UserName)

    Protected Sub New()
        File.Delete(Cesta)
        Dim memory As New SharedMemory
        memory.Open("NORNENEX")
        memory.ResetMemory()
    End Sub

    ''' <summary>
    ''' Writes the entries, each "user/year/subject:mark,mark" (a part may be left off), to a
    ''' Marks.xml, then opens the form.
    ''' </summary>
    Protected Function Start(ParamArray entries() As String) As frmMain
        If entries.Length > 0 Then WriteMarks(Cesta, entries)
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    Friend Shared Sub WriteMarks(ByVal fileName As String, ByVal entries() As String)
        Dim DS As New MarksDataSet
        For Each entry As String In entries
            Dim parts() As String = entry.Split("/"c)
            Dim user = DS.tbUser.Cast(Of MarksDataSet.tbUserRow).FirstOrDefault(Function(u) u.uUser = parts(0))
            If user Is Nothing Then user = DS.tbUser.AddtbUserRow(1, parts(0))
            If parts.Length < 2 Then Continue For
            Dim yearRow = DS.tbYear.Cast(Of MarksDataSet.tbYearRow).FirstOrDefault(Function(y) y.yuID = user.uID And y.yYear = parts(1))
            If yearRow Is Nothing Then yearRow = DS.tbYear.AddtbYearRow(user, parts(1))
            If parts.Length < 3 Then Continue For
            Dim subject = DS.tbSubject.AddtbSubjectRow(yearRow, parts(2).Split(":"c)(0))
            For Each mark As String In parts(2).Split(":"c)(1).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                DS.tbMark.AddtbMarkRow(subject, mark)
            Next
        Next
        DS.WriteXml(fileName)
    End Sub

    ''' <summary>
    ''' What a Marks.xml holds, one "user/year/subject:mark,mark" a subject (or a shorter entry for
    ''' a user or year with nothing under it).
    ''' </summary>
    Friend Shared Function ReadMarks(ByVal fileName As String) As String()
        Dim DS As New MarksDataSet
        DS.ReadXml(fileName)
        Dim all As New List(Of String)
        For Each user As MarksDataSet.tbUserRow In DS.tbUser
            If user.GettbYearRows.Length = 0 Then all.Add(user.uUser)
            For Each yearRow As MarksDataSet.tbYearRow In user.GettbYearRows
                If yearRow.GettbSubjectRows.Length = 0 Then all.Add(user.uUser & "/" & yearRow.yYear)
                For Each subject As MarksDataSet.tbSubjectRow In yearRow.GettbSubjectRows
                    all.Add(user.uUser & "/" & yearRow.yYear & "/" & subject.sSubject & ":" & String.Join(",", subject.GettbMarkRows.Select(Function(m) m.mMark)))
                Next
            Next
        Next
        Return all.ToArray()
    End Function

    ''' <summary>
    ''' The list's rows, each "subject|marks|average".
    ''' </summary>
    Protected Shared Function Rows(ByVal f As frmMain) As String()
        Return f.lvwMain.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    Protected Shared Sub SelectSubject(ByVal f As frmMain, ByVal subject As String)
        f.lvwMain.Items.Cast(Of ListViewItem).First(Function(i) i.Text = subject).Selected = True
    End Sub

    ''' <summary>
    ''' Raises an event of the list as a user's key, double click or edit does.
    ''' </summary>
    Protected Shared Sub Raise(ByVal f As frmMain, ByVal method As String, ByVal e As EventArgs)
        GetType(ListView).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lvwMain, {e})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
        ' Lets the display take the closed windows down; left up, the uninstaller's tests would find
        ' and click their buttons.
        Application.DoEvents()
        File.Delete(Cesta)
    End Sub
End Class
