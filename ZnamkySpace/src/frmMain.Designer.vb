<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
    MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents lvwMain As System.Windows.Forms.ListView
	Friend WithEvents chdSubject As System.Windows.Forms.ColumnHeader
	Friend WithEvents chdMarks As System.Windows.Forms.ColumnHeader
	Friend WithEvents chdGrade As System.Windows.Forms.ColumnHeader
    Friend WithEvents mspMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUserSwitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUserAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUserRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miYearSwitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miYearAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miYearRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSubject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSubjectAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSubjectRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miMarkAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miMarkRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ciAddMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ciRemoveMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ciAddSubject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ciRemoveSubject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUserRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miYearRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSubjectRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timNORNENEX As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lvwMain = New System.Windows.Forms.ListView
        Me.chdSubject = New System.Windows.Forms.ColumnHeader
        Me.chdMarks = New System.Windows.Forms.ColumnHeader
        Me.chdGrade = New System.Windows.Forms.ColumnHeader
        Me.cmsMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ciAddMark = New System.Windows.Forms.ToolStripMenuItem
        Me.ciRemoveMark = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ciAddSubject = New System.Windows.Forms.ToolStripMenuItem
        Me.ciRemoveSubject = New System.Windows.Forms.ToolStripMenuItem
        Me.mspMain = New System.Windows.Forms.MenuStrip
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem
        Me.miUserSwitch = New System.Windows.Forms.ToolStripMenuItem
        Me.miUserAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.miUserRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.miUserRename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuYear = New System.Windows.Forms.ToolStripMenuItem
        Me.miYearSwitch = New System.Windows.Forms.ToolStripMenuItem
        Me.miYearAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.miYearRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.miYearRename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSubject = New System.Windows.Forms.ToolStripMenuItem
        Me.miSubjectAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.miSubjectRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.miSubjectRename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMark = New System.Windows.Forms.ToolStripMenuItem
        Me.miMarkAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.miMarkRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.miDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.miAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.timNORNENEX = New System.Windows.Forms.Timer(Me.components)
        Me.cmsMain.SuspendLayout()
        Me.mspMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwMain
        '
        Me.lvwMain.BackColor = System.Drawing.SystemColors.Info
        Me.lvwMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdSubject, Me.chdMarks, Me.chdGrade})
        Me.lvwMain.ContextMenuStrip = Me.cmsMain
        Me.lvwMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwMain.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvwMain.FullRowSelect = True
        Me.lvwMain.GridLines = True
        Me.lvwMain.LabelEdit = True
        Me.lvwMain.Location = New System.Drawing.Point(0, 24)
        Me.lvwMain.Name = "lvwMain"
        Me.lvwMain.Size = New System.Drawing.Size(541, 278)
        Me.lvwMain.TabIndex = 38
        Me.lvwMain.TileSize = New System.Drawing.Size(1, 1)
        Me.lvwMain.UseCompatibleStateImageBehavior = False
        Me.lvwMain.View = System.Windows.Forms.View.Details
        '
        'chdSubject
        '
        Me.chdSubject.Text = "Předmět"
        Me.chdSubject.Width = 140
        '
        'chdMarks
        '
        Me.chdMarks.Text = "Známky"
        Me.chdMarks.Width = 300
        '
        'chdGrade
        '
        Me.chdGrade.Text = "Výsledek"
        Me.chdGrade.Width = 70
        '
        'cmsMain
        '
        Me.cmsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ciAddMark, Me.ciRemoveMark, Me.ToolStripSeparator1, Me.ciAddSubject, Me.ciRemoveSubject})
        Me.cmsMain.Name = "cmsMain"
        Me.cmsMain.Size = New System.Drawing.Size(158, 98)
        '
        'ciAddMark
        '
        Me.ciAddMark.Name = "ciAddMark"
        Me.ciAddMark.Size = New System.Drawing.Size(157, 22)
        Me.ciAddMark.Text = "Přidat známku"
        '
        'ciRemoveMark
        '
        Me.ciRemoveMark.Name = "ciRemoveMark"
        Me.ciRemoveMark.Size = New System.Drawing.Size(157, 22)
        Me.ciRemoveMark.Text = "Odebrat známku"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(154, 6)
        '
        'ciAddSubject
        '
        Me.ciAddSubject.Name = "ciAddSubject"
        Me.ciAddSubject.Size = New System.Drawing.Size(157, 22)
        Me.ciAddSubject.Text = "Přidat předmět"
        '
        'ciRemoveSubject
        '
        Me.ciRemoveSubject.Name = "ciRemoveSubject"
        Me.ciRemoveSubject.Size = New System.Drawing.Size(157, 22)
        Me.ciRemoveSubject.Text = "Odebrat předmět"
        '
        'mspMain
        '
        Me.mspMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUser, Me.mnuYear, Me.mnuSubject, Me.mnuMark, Me.mnuAbout})
        Me.mspMain.Location = New System.Drawing.Point(0, 0)
        Me.mspMain.Name = "mspMain"
        Me.mspMain.Size = New System.Drawing.Size(541, 24)
        Me.mspMain.TabIndex = 39
        Me.mspMain.Text = "MenuStrip1"
        '
        'mnuUser
        '
        Me.mnuUser.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miUserSwitch, Me.miUserAdd, Me.miUserRemove, Me.miUserRename})
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(57, 20)
        Me.mnuUser.Text = "Uživatel"
        '
        'miUserSwitch
        '
        Me.miUserSwitch.Name = "miUserSwitch"
        Me.miUserSwitch.Size = New System.Drawing.Size(135, 22)
        Me.miUserSwitch.Text = "Přepnout"
        '
        'miUserAdd
        '
        Me.miUserAdd.Name = "miUserAdd"
        Me.miUserAdd.Size = New System.Drawing.Size(135, 22)
        Me.miUserAdd.Text = "Přidat"
        '
        'miUserRemove
        '
        Me.miUserRemove.Name = "miUserRemove"
        Me.miUserRemove.Size = New System.Drawing.Size(135, 22)
        Me.miUserRemove.Text = "Odebrat"
        '
        'miUserRename
        '
        Me.miUserRename.Name = "miUserRename"
        Me.miUserRename.Size = New System.Drawing.Size(135, 22)
        Me.miUserRename.Text = "Přejmenovat"
        '
        'mnuYear
        '
        Me.mnuYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miYearSwitch, Me.miYearAdd, Me.miYearRemove, Me.miYearRename})
        Me.mnuYear.Name = "mnuYear"
        Me.mnuYear.Size = New System.Drawing.Size(50, 20)
        Me.mnuYear.Text = "Ročník"
        '
        'miYearSwitch
        '
        Me.miYearSwitch.Name = "miYearSwitch"
        Me.miYearSwitch.Size = New System.Drawing.Size(135, 22)
        Me.miYearSwitch.Text = "Přepnout"
        '
        'miYearAdd
        '
        Me.miYearAdd.Name = "miYearAdd"
        Me.miYearAdd.Size = New System.Drawing.Size(135, 22)
        Me.miYearAdd.Text = "Přidat"
        '
        'miYearRemove
        '
        Me.miYearRemove.Name = "miYearRemove"
        Me.miYearRemove.Size = New System.Drawing.Size(135, 22)
        Me.miYearRemove.Text = "Odebrat"
        '
        'miYearRename
        '
        Me.miYearRename.Name = "miYearRename"
        Me.miYearRename.Size = New System.Drawing.Size(135, 22)
        Me.miYearRename.Text = "Přejmenovat"
        '
        'mnuSubject
        '
        Me.mnuSubject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miSubjectAdd, Me.miSubjectRemove, Me.miSubjectRename})
        Me.mnuSubject.Name = "mnuSubject"
        Me.mnuSubject.Size = New System.Drawing.Size(59, 20)
        Me.mnuSubject.Text = "Předmět"
        '
        'miSubjectAdd
        '
        Me.miSubjectAdd.Name = "miSubjectAdd"
        Me.miSubjectAdd.Size = New System.Drawing.Size(135, 22)
        Me.miSubjectAdd.Text = "Přidat"
        '
        'miSubjectRemove
        '
        Me.miSubjectRemove.Name = "miSubjectRemove"
        Me.miSubjectRemove.Size = New System.Drawing.Size(135, 22)
        Me.miSubjectRemove.Text = "Odebrat"
        '
        'miSubjectRename
        '
        Me.miSubjectRename.Name = "miSubjectRename"
        Me.miSubjectRename.Size = New System.Drawing.Size(135, 22)
        Me.miSubjectRename.Text = "Přejmenovat"
        '
        'mnuMark
        '
        Me.mnuMark.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miMarkAdd, Me.miMarkRemove})
        Me.mnuMark.Name = "mnuMark"
        Me.mnuMark.Size = New System.Drawing.Size(56, 20)
        Me.mnuMark.Text = "Známka"
        '
        'miMarkAdd
        '
        Me.miMarkAdd.Name = "miMarkAdd"
        Me.miMarkAdd.Size = New System.Drawing.Size(114, 22)
        Me.miMarkAdd.Text = "Přidat"
        '
        'miMarkRemove
        '
        Me.miMarkRemove.Name = "miMarkRemove"
        Me.miMarkRemove.Size = New System.Drawing.Size(114, 22)
        Me.miMarkRemove.Text = "Odebrat"
        '
        'mnuAbout
        '
        Me.mnuAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miDatabase, Me.ToolStripSeparator2, Me.miAbout})
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(59, 20)
        Me.mnuAbout.Text = "Program"
        '
        'miDatabase
        '
        Me.miDatabase.Image = CType(resources.GetObject("miDatabase.Image"), System.Drawing.Image)
        Me.miDatabase.Name = "miDatabase"
        Me.miDatabase.Size = New System.Drawing.Size(146, 22)
        Me.miDatabase.Text = "Přidat databázi"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'miAbout
        '
        Me.miAbout.Image = CType(resources.GetObject("miAbout.Image"), System.Drawing.Image)
        Me.miAbout.Name = "miAbout"
        Me.miAbout.Size = New System.Drawing.Size(146, 22)
        Me.miAbout.Text = "O programu"
        '
        'timNORNENEX
        '
        Me.timNORNENEX.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(541, 302)
        Me.Controls.Add(Me.lvwMain)
        Me.Controls.Add(Me.mspMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Známky"
        Me.cmsMain.ResumeLayout(False)
        Me.mspMain.ResumeLayout(False)
        Me.mspMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
