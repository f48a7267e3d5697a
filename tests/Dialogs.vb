Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a job opens, in order, one answer each: the text typed into an
''' InputBox or a file dialog, or the caption of the button clicked in any other dialog. A dialog
''' with no answer left is cancelled. Seen records each dialog: an InputBox's offered text, a
''' message box's message, or another form's labels.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As Queue(Of String)
    Private WithEvents timAnswer As New Timer With {.Interval = 50}
    Public ReadOnly Seen As New List(Of String)
    Private answered As Form

    Public Sub New(ParamArray answers() As String)
        Me.answers = New Queue(Of String)(answers)
        timAnswer.Start()
    End Sub

    Public ReadOnly Property Left As Integer
        Get
            Return answers.Count
        End Get
    End Property

    Private Sub timAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timAnswer.Tick
        Dim dialog As Form = Nothing
        For Each open As Form In Application.OpenForms
            If open.Modal AndAlso open.Visible Then dialog = open
        Next
        If dialog Is Nothing OrElse dialog Is answered Then Exit Sub
        answered = dialog
        Dim buttons = dialog.Controls.OfType(Of Button)().ToList()
        Dim input As TextBox = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
        Dim fileName As ComboBox = dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        Dim message As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If input IsNot Nothing Then
            Seen.Add(input.Text)
        ElseIf message IsNot Nothing Then
            Seen.Add(CStr(message.GetValue(dialog)))
        ElseIf fileName Is Nothing Then
            Seen.Add(String.Join("|", dialog.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
        End If
        If answers.Count = 0 Then
            dialog.Close()
            Exit Sub
        End If
        Dim answer As String = answers.Dequeue()
        If input IsNot Nothing Or fileName IsNot Nothing Then
            If input IsNot Nothing Then input.Text = answer Else fileName.Text = answer
            answer = If(buttons.Any(Function(b) b.Text = "Open"), "Open", "OK")
        End If
        buttons.First(Function(b) b.Text = answer).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timAnswer.Dispose()
    End Sub
End Class
