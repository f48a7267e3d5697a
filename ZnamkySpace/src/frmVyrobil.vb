''' <summary>
''' The about box, opened modally from Program → O programu.
''' </summary>
Public Class frmVyrobil
    Private Sub frmVyrobil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same name and major.minor version that frmMain shows in its title.
        Dim FileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        lblProgram.Text = "Známky " & FileVersionInfo.FileMajorPart & "." & FileVersionInfo.FileMinorPart
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
