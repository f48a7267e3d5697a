<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tbpLingua = New System.Windows.Forms.TabPage
        Me.panLingua = New System.Windows.Forms.Panel
        Me.lblLingua = New System.Windows.Forms.Label
        Me.gbxLingua = New System.Windows.Forms.GroupBox
        Me.btnCZ = New System.Windows.Forms.Button
        Me.imgLingua = New System.Windows.Forms.ImageList(Me.components)
        Me.btnEN = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.tbpWelcome = New System.Windows.Forms.TabPage
        Me.txtWelcome = New System.Windows.Forms.TextBox
        Me.lblWelcomeHead = New System.Windows.Forms.Label
        Me.lblWelcomeNext = New System.Windows.Forms.Label
        Me.lblWelcomeNote = New System.Windows.Forms.Label
        Me.lblWelcomeInfo = New System.Windows.Forms.Label
        Me.tbpOptions = New System.Windows.Forms.TabPage
        Me.gbxFolder = New System.Windows.Forms.GroupBox
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.chkRemove = New System.Windows.Forms.CheckBox
        Me.lblFolder = New System.Windows.Forms.Label
        Me.lblFolderFree = New System.Windows.Forms.Label
        Me.lblFolderNeed = New System.Windows.Forms.Label
        Me.txtFolder = New System.Windows.Forms.TextBox
        Me.btnFolder = New System.Windows.Forms.Button
        Me.tbpUninstall = New System.Windows.Forms.TabPage
        Me.lblInstall = New System.Windows.Forms.Label
        Me.pgbInstall = New System.Windows.Forms.ProgressBar
        Me.gbxInstall = New System.Windows.Forms.GroupBox
        Me.txtInstall = New System.Windows.Forms.TextBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.lblMadeBy = New System.Windows.Forms.Label
        Me.fbdFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.bgwUninstall = New System.ComponentModel.BackgroundWorker
        Me.tbpLingua.SuspendLayout()
        Me.panLingua.SuspendLayout()
        Me.gbxLingua.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.tbpWelcome.SuspendLayout()
        Me.tbpOptions.SuspendLayout()
        Me.gbxFolder.SuspendLayout()
        Me.tbpUninstall.SuspendLayout()
        Me.gbxInstall.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbpLingua
        '
        Me.tbpLingua.BackColor = System.Drawing.Color.Transparent
        Me.tbpLingua.Controls.Add(Me.panLingua)
        Me.tbpLingua.Controls.Add(Me.gbxLingua)
        Me.tbpLingua.Location = New System.Drawing.Point(4, 22)
        Me.tbpLingua.Name = "tbpLingua"
        Me.tbpLingua.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpLingua.Size = New System.Drawing.Size(429, 233)
        Me.tbpLingua.TabIndex = 0
        Me.tbpLingua.Text = "  Language  "
        Me.tbpLingua.UseVisualStyleBackColor = True
        '
        'panLingua
        '
        Me.panLingua.Controls.Add(Me.lblLingua)
        Me.panLingua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.panLingua.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.panLingua.Location = New System.Drawing.Point(260, 196)
        Me.panLingua.Name = "panLingua"
        Me.panLingua.Size = New System.Drawing.Size(139, 25)
        Me.panLingua.TabIndex = 5
        '
        'lblLingua
        '
        Me.lblLingua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLingua.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblLingua.Location = New System.Drawing.Point(-2, 5)
        Me.lblLingua.Name = "lblLingua"
        Me.lblLingua.Size = New System.Drawing.Size(155, 20)
        Me.lblLingua.TabIndex = 4
        Me.lblLingua.Text = "click Next to continue"
        '
        'gbxLingua
        '
        Me.gbxLingua.Controls.Add(Me.btnCZ)
        Me.gbxLingua.Controls.Add(Me.btnEN)
        Me.gbxLingua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbxLingua.Location = New System.Drawing.Point(20, 19)
        Me.gbxLingua.Name = "gbxLingua"
        Me.gbxLingua.Size = New System.Drawing.Size(388, 192)
        Me.gbxLingua.TabIndex = 0
        Me.gbxLingua.TabStop = False
        Me.gbxLingua.Text = "Select your language"
        '
        'btnCZ
        '
        Me.btnCZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCZ.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.btnCZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCZ.ImageIndex = 3
        Me.btnCZ.ImageList = Me.imgLingua
        Me.btnCZ.Location = New System.Drawing.Point(185, 120)
        Me.btnCZ.Name = "btnCZ"
        Me.btnCZ.Size = New System.Drawing.Size(145, 32)
        Me.btnCZ.TabIndex = 1
        Me.btnCZ.Text = "Česky"
        Me.btnCZ.UseVisualStyleBackColor = True
        '
        'imgLingua
        '
        Me.imgLingua.ImageStream = CType(resources.GetObject("imgLingua.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLingua.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLingua.Images.SetKeyName(0, "English.bmp")
        Me.imgLingua.Images.SetKeyName(1, "English_bw.bmp")
        Me.imgLingua.Images.SetKeyName(2, "Czech.bmp")
        Me.imgLingua.Images.SetKeyName(3, "Czech_bw.bmp")
        '
        'btnEN
        '
        Me.btnEN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnEN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnEN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEN.ImageIndex = 0
        Me.btnEN.ImageList = Me.imgLingua
        Me.btnEN.Location = New System.Drawing.Point(61, 50)
        Me.btnEN.Name = "btnEN"
        Me.btnEN.Size = New System.Drawing.Size(145, 32)
        Me.btnEN.TabIndex = 0
        Me.btnEN.Text = "English"
        Me.btnEN.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tbpLingua)
        Me.TabControl.Controls.Add(Me.tbpWelcome)
        Me.TabControl.Controls.Add(Me.tbpOptions)
        Me.TabControl.Controls.Add(Me.tbpUninstall)
        Me.TabControl.Location = New System.Drawing.Point(2, 1)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(437, 259)
        Me.TabControl.TabIndex = 10
        '
        'tbpWelcome
        '
        Me.tbpWelcome.Controls.Add(Me.txtWelcome)
        Me.tbpWelcome.Controls.Add(Me.lblWelcomeHead)
        Me.tbpWelcome.Controls.Add(Me.lblWelcomeNext)
        Me.tbpWelcome.Controls.Add(Me.lblWelcomeNote)
        Me.tbpWelcome.Controls.Add(Me.lblWelcomeInfo)
        Me.tbpWelcome.Location = New System.Drawing.Point(4, 22)
        Me.tbpWelcome.Name = "tbpWelcome"
        Me.tbpWelcome.Size = New System.Drawing.Size(429, 233)
        Me.tbpWelcome.TabIndex = 1
        Me.tbpWelcome.Text = "  Welcome  "
        Me.tbpWelcome.UseVisualStyleBackColor = True
        '
        'txtWelcome
        '
        Me.txtWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtWelcome.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtWelcome.Location = New System.Drawing.Point(33, 98)
        Me.txtWelcome.Name = "txtWelcome"
        Me.txtWelcome.ReadOnly = True
        Me.txtWelcome.Size = New System.Drawing.Size(355, 20)
        Me.txtWelcome.TabIndex = 7
        Me.txtWelcome.Text = "c:\program files\obvozo\kalendar"
        '
        'lblWelcomeHead
        '
        Me.lblWelcomeHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWelcomeHead.Location = New System.Drawing.Point(30, 33)
        Me.lblWelcomeHead.Name = "lblWelcomeHead"
        Me.lblWelcomeHead.Size = New System.Drawing.Size(366, 25)
        Me.lblWelcomeHead.TabIndex = 0
        Me.lblWelcomeHead.Text = "Welcome to"
        '
        'lblWelcomeNext
        '
        Me.lblWelcomeNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWelcomeNext.Location = New System.Drawing.Point(30, 182)
        Me.lblWelcomeNext.Name = "lblWelcomeNext"
        Me.lblWelcomeNext.Size = New System.Drawing.Size(366, 24)
        Me.lblWelcomeNext.TabIndex = 3
        Me.lblWelcomeNext.Text = "Click next"
        '
        'lblWelcomeNote
        '
        Me.lblWelcomeNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWelcomeNote.Location = New System.Drawing.Point(30, 137)
        Me.lblWelcomeNote.Name = "lblWelcomeNote"
        Me.lblWelcomeNote.Size = New System.Drawing.Size(366, 45)
        Me.lblWelcomeNote.TabIndex = 2
        Me.lblWelcomeNote.Text = "Setup can not"
        '
        'lblWelcomeInfo
        '
        Me.lblWelcomeInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWelcomeInfo.Location = New System.Drawing.Point(30, 70)
        Me.lblWelcomeInfo.Name = "lblWelcomeInfo"
        Me.lblWelcomeInfo.Size = New System.Drawing.Size(366, 25)
        Me.lblWelcomeInfo.TabIndex = 1
        Me.lblWelcomeInfo.Text = "Setup will"
        '
        'tbpOptions
        '
        Me.tbpOptions.Controls.Add(Me.gbxFolder)
        Me.tbpOptions.Location = New System.Drawing.Point(4, 22)
        Me.tbpOptions.Name = "tbpOptions"
        Me.tbpOptions.Size = New System.Drawing.Size(429, 233)
        Me.tbpOptions.TabIndex = 3
        Me.tbpOptions.Text = "  Options  "
        Me.tbpOptions.UseVisualStyleBackColor = True
        '
        'gbxFolder
        '
        Me.gbxFolder.Controls.Add(Me.chkBackup)
        Me.gbxFolder.Controls.Add(Me.chkRemove)
        Me.gbxFolder.Controls.Add(Me.lblFolder)
        Me.gbxFolder.Controls.Add(Me.lblFolderFree)
        Me.gbxFolder.Controls.Add(Me.lblFolderNeed)
        Me.gbxFolder.Controls.Add(Me.txtFolder)
        Me.gbxFolder.Controls.Add(Me.btnFolder)
        Me.gbxFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbxFolder.Location = New System.Drawing.Point(20, 20)
        Me.gbxFolder.Name = "gbxFolder"
        Me.gbxFolder.Size = New System.Drawing.Size(388, 192)
        Me.gbxFolder.TabIndex = 1
        Me.gbxFolder.TabStop = False
        Me.gbxFolder.Text = "Databases"
        '
        'chkBackup
        '
        Me.chkBackup.AutoSize = True
        Me.chkBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkBackup.Location = New System.Drawing.Point(15, 111)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.Size = New System.Drawing.Size(96, 17)
        Me.chkBackup.TabIndex = 8
        Me.chkBackup.Text = "Chci zálohovat"
        Me.chkBackup.UseVisualStyleBackColor = True
        '
        'chkRemove
        '
        Me.chkRemove.AutoSize = True
        Me.chkRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkRemove.Location = New System.Drawing.Point(15, 83)
        Me.chkRemove.Name = "chkRemove"
        Me.chkRemove.Size = New System.Drawing.Size(86, 17)
        Me.chkRemove.TabIndex = 7
        Me.chkRemove.Text = "Chci odebrat"
        Me.chkRemove.UseVisualStyleBackColor = True
        '
        'lblFolder
        '
        Me.lblFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFolder.Location = New System.Drawing.Point(12, 28)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(358, 72)
        Me.lblFolder.TabIndex = 4
        Me.lblFolder.Text = "Setup will"
        '
        'lblFolderFree
        '
        Me.lblFolderFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFolderFree.Location = New System.Drawing.Point(12, 161)
        Me.lblFolderFree.Name = "lblFolderFree"
        Me.lblFolderFree.Size = New System.Drawing.Size(134, 20)
        Me.lblFolderFree.TabIndex = 3
        Me.lblFolderFree.Text = "Volné místo:"
        '
        'lblFolderNeed
        '
        Me.lblFolderNeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFolderNeed.Location = New System.Drawing.Point(152, 161)
        Me.lblFolderNeed.Name = "lblFolderNeed"
        Me.lblFolderNeed.Size = New System.Drawing.Size(137, 20)
        Me.lblFolderNeed.TabIndex = 2
        Me.lblFolderNeed.Text = "Potřebné místo:"
        '
        'txtFolder
        '
        Me.txtFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFolder.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtFolder.Location = New System.Drawing.Point(15, 134)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(355, 20)
        Me.txtFolder.TabIndex = 6
        Me.txtFolder.Text = "C:\"
        '
        'btnFolder
        '
        Me.btnFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnFolder.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnFolder.Location = New System.Drawing.Point(295, 158)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnFolder.TabIndex = 4
        Me.btnFolder.Text = "Procházet..."
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'tbpUninstall
        '
        Me.tbpUninstall.Controls.Add(Me.lblInstall)
        Me.tbpUninstall.Controls.Add(Me.pgbInstall)
        Me.tbpUninstall.Controls.Add(Me.gbxInstall)
        Me.tbpUninstall.Location = New System.Drawing.Point(4, 22)
        Me.tbpUninstall.Name = "tbpUninstall"
        Me.tbpUninstall.Size = New System.Drawing.Size(429, 233)
        Me.tbpUninstall.TabIndex = 4
        Me.tbpUninstall.Text = "  Uninstallation  "
        Me.tbpUninstall.UseVisualStyleBackColor = True
        '
        'lblInstall
        '
        Me.lblInstall.AutoSize = True
        Me.lblInstall.Location = New System.Drawing.Point(23, 18)
        Me.lblInstall.Name = "lblInstall"
        Me.lblInstall.Size = New System.Drawing.Size(57, 13)
        Me.lblInstall.TabIndex = 5
        Me.lblInstall.Text = "Installing..."
        '
        'pgbInstall
        '
        Me.pgbInstall.Location = New System.Drawing.Point(20, 31)
        Me.pgbInstall.Name = "pgbInstall"
        Me.pgbInstall.Size = New System.Drawing.Size(388, 24)
        Me.pgbInstall.TabIndex = 4
        '
        'gbxInstall
        '
        Me.gbxInstall.Controls.Add(Me.txtInstall)
        Me.gbxInstall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbxInstall.Location = New System.Drawing.Point(20, 61)
        Me.gbxInstall.Name = "gbxInstall"
        Me.gbxInstall.Size = New System.Drawing.Size(388, 151)
        Me.gbxInstall.TabIndex = 3
        Me.gbxInstall.TabStop = False
        '
        'txtInstall
        '
        Me.txtInstall.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtInstall.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInstall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtInstall.Location = New System.Drawing.Point(14, 14)
        Me.txtInstall.Multiline = True
        Me.txtInstall.Name = "txtInstall"
        Me.txtInstall.ReadOnly = True
        Me.txtInstall.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstall.Size = New System.Drawing.Size(368, 130)
        Me.txtInstall.TabIndex = 4
        Me.txtInstall.Text = "Copyright © 1997-2006  Tornetia Zenravel"
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnNext.Location = New System.Drawing.Point(324, 266)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(104, 27)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack.Location = New System.Drawing.Point(12, 266)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(104, 27)
        Me.btnBack.TabIndex = 5
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        Me.btnBack.Visible = False
        '
        'lblMadeBy
        '
        Me.lblMadeBy.AutoEllipsis = True
        Me.lblMadeBy.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblMadeBy.Location = New System.Drawing.Point(133, 271)
        Me.lblMadeBy.Name = "lblMadeBy"
        Me.lblMadeBy.Size = New System.Drawing.Size(173, 16)
        Me.lblMadeBy.TabIndex = 3
        Me.lblMadeBy.Text = "ObvoZo Install System "
        Me.lblMadeBy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fbdFolder
        '
        Me.fbdFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'bgwUninstall
        '
        Me.bgwUninstall.WorkerReportsProgress = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(440, 299)
        Me.Controls.Add(Me.lblMadeBy)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uninstall"
        Me.tbpLingua.ResumeLayout(False)
        Me.panLingua.ResumeLayout(False)
        Me.gbxLingua.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.tbpWelcome.ResumeLayout(False)
        Me.tbpWelcome.PerformLayout()
        Me.tbpOptions.ResumeLayout(False)
        Me.gbxFolder.ResumeLayout(False)
        Me.gbxFolder.PerformLayout()
        Me.tbpUninstall.ResumeLayout(False)
        Me.tbpUninstall.PerformLayout()
        Me.gbxInstall.ResumeLayout(False)
        Me.gbxInstall.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbpLingua As System.Windows.Forms.TabPage
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tbpWelcome As System.Windows.Forms.TabPage
    Friend WithEvents tbpOptions As System.Windows.Forms.TabPage
    Friend WithEvents tbpUninstall As System.Windows.Forms.TabPage
    Friend WithEvents gbxLingua As System.Windows.Forms.GroupBox
    Friend WithEvents btnEN As System.Windows.Forms.Button
    Friend WithEvents btnCZ As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblMadeBy As System.Windows.Forms.Label
    Friend WithEvents imgLingua As System.Windows.Forms.ImageList
    Friend WithEvents lblWelcomeHead As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeInfo As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeNote As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeNext As System.Windows.Forms.Label
    Friend WithEvents fbdFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents panLingua As System.Windows.Forms.Panel
    Friend WithEvents lblLingua As System.Windows.Forms.Label
    Friend WithEvents pgbInstall As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInstall As System.Windows.Forms.Label
    Friend WithEvents bgwUninstall As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtWelcome As System.Windows.Forms.TextBox
    Friend WithEvents gbxFolder As System.Windows.Forms.GroupBox
    Friend WithEvents chkBackup As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemove As System.Windows.Forms.CheckBox
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents lblFolderFree As System.Windows.Forms.Label
    Friend WithEvents lblFolderNeed As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents gbxInstall As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstall As System.Windows.Forms.TextBox

End Class
