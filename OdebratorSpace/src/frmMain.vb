Imports System.Windows.Forms.Application

''' <summary>
''' Four-page wizard form: language, welcome, database options and uninstall progress, in tab order
''' 0 to 3. Load validates the installation and builds the file list in sFiles. The wizard pages
''' only collect choices. Page 3 starts bgwUninstall, whose Uninstall method does all the deleting
''' on a worker thread and reports back through SetText, AddText and ReportProgress.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Used by SetText and AddText to re-invoke themselves on the UI thread when the background
    ''' worker calls them.
    ''' </summary>
    Delegate Sub SetTextCallback(ByVal [Text] As String)
    Delegate Sub AddTextCallback(ByVal [Text] As String)

    ''' <summary>
    ''' defDir is the installation folder taken from the command line. defVer is the main program's
    ''' file version cut to three parts. appFile is the name of the first sFiles entry. regPath is
    ''' the uninstall registry key derived from appFile.
    ''' </summary>
    Private defDir As String, defVer As String, appFile As String, regPath As String
    Private NR As String = vbCrLf
    Private ZJShareMem As New SharedMemory
    ''' <summary>
    ''' appByte is the total size of the existing database files, and 0 hides every backup control.
    ''' freeByte is the free space on the drive of the backup folder.
    ''' </summary>
    Private freeByte As Long, appByte As Long
    ''' <summary>
    ''' Konec controls closing: 0 asks the user first, 1 closes without asking, and -1 (set while
    ''' the uninstall runs) cancels every close silently. EnableSwitch stops SwitchPage and
    ''' TabControl_Selecting from calling each other in a loop.
    ''' </summary>
    Private Konec As Integer, EnableSwitch As Boolean
    ''' <summary>
    ''' Button captions in the current language, set by ChangeLanguage and read by SwitchPage.
    ''' </summary>
    Private lBack As String, lNext As String, lInstall As String, lFinish As String
    ''' <summary>
    ''' Comma-separated list of the existing database files, for example "a.mdb, b.mdb", shown on
    ''' the options page and in the backup message.
    ''' </summary>
    Private lDatabases As String

    ''' <summary>
    ''' ANSI kernel32 calls that write into a preallocated String buffer and return the number of
    ''' characters written.
    ''' </summary>
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

    ''' <summary>
    ''' Runs in two stages. Started without arguments, it copies its own executable into the temp
    ''' folder, starts that copy with the install folder as its argument, and ends. The copy then
    ''' runs from outside the folder it is removing.
    ''' </summary>
    Public Sub New()
        Dim CmdArgs() As String = System.Environment.GetCommandLineArgs
        If CmdArgs.Length > 1 Then
            ' The argument arrives as "/" followed by the quoted folder. GetCommandLineArgs
            ' removes the quotes, so dropping the first character leaves the bare path.
            defDir = Strings.Right(CmdArgs(1), Len(CmdArgs(1)) - 1)
        Else
            Dim SysTempDir As String
            Dim Answer As Integer, tempDir As String
            SysTempDir = Space$(255)
            ' The return value is the length of the temp path, and it is used to trim the
            ' 255-space buffer.
            Answer = GetTempPath(255, SysTempDir)
            tempDir = Strings.Left(SysTempDir, Answer) & "\" & GetName(System.Windows.Forms.Application.ExecutablePath)
            ' An older copy left in the temp folder must be deleted first. If the user cancels the
            ' retry prompt, the program quits.
            If KillFile(tempDir) = False Then End
            FileCopy(System.Windows.Forms.Application.ExecutablePath, tempDir)
            Dim myProcess As New System.Diagnostics.Process
            With myProcess.StartInfo
                .WorkingDirectory = GetPath(tempDir)
                .FileName = tempDir
                defDir = GetPath(System.Windows.Forms.Application.ExecutablePath)
                ' This is the "/" prefix that is stripped on the second start.
                .Arguments = "/" & ControlChars.Quote & defDir & ControlChars.Quote
            End With
            myProcess.Start()
            End
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load runs before any page is shown and can end the process. It does so when another instance
    ''' runs, when the folder is missing, or when the main program is missing or has the wrong
    ''' version.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nelze spustit více instancí
        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then End

        ' Popis aplikace
        Dim sInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo( _
            System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Appends the uninstaller's own major.minor file version to the label.
        lblMadeBy.Text = lblMadeBy.Text & " " & sInfo.FileMajorPart & "." & sInfo.FileMinorPart

        ' Načtení parametrů
        loadFiles()
        Dim s As Integer, UB As Integer
        ' Entry 0 of sFiles is treated as the main program. It supplies the registry key name and
        ' the version check below.
        appFile = sFiles(0).Name
        UB = UBound(sFiles) + 1
        ReDim Preserve sFiles(UB)
        ' Adds an entry for Uninstall.exe so that the uninstaller's own file in the install folder
        ' is deleted along with the rest.
        sFiles(UB).Name = "Uninstall"
        sFiles(UB).Extension = "exe"
        sFiles(UB).Size = 75
        ' The shared memory opened here is written when the wizard leaves the welcome page. It is
        ' reset when the form closes and when the uninstall completes.
        ZJShareMem.Open("NORNENEX")
        regPath = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & appFile

        ' Kontrola nainstalované instance
        Dim sPath As String
        txtWelcome.Text = defDir
        txtWelcome.SelectionStart = Len(txtWelcome.Text)
        txtWelcome.SelectionLength = 0
        ' With automatic language on, Czech is chosen only when the system locale's English
        ' language name is exactly "Czech".
        If autoLge = True Then defLge = (GetLocalLge() = "Czech")
        If IsDir(defDir) = False Then
            MessageBox.Show(IIf(defLge, "Nenalezena cesta k programu " & appName & ".", Nothing) & _
                            IIf(defLge = False, "Path to program " & appName & " was not found.", Nothing), _
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' Kontrola adresáře
        For s = 0 To UBound(sFiles)
            ' An entry with an empty Name is a wildcard. Every file with its extension in its
            ' folder becomes a copied entry named after that file. Copies are made before
            ' Destination is cleared, so they keep the original base folder. The loop bound is
            ' evaluated once, so the appended entries are not expanded again here.
            If sFiles(s).Name = "" Then
                sPath = IIf(sFiles(s).Destination = "", defDir, sFiles(s).Destination) & "\"
                sPath = sPath & IIf(sFiles(s).Folder = "", "", sFiles(s).Folder)
                If IsDir(sPath) Then
                    ' GetFiles does not search subfolders, so only files directly in that folder
                    ' match.
                    Dim dirFiles() As String = IO.Directory.GetFiles(sPath, ("*." & sFiles(s).Extension))
                    Dim fFile As String, dirUB As Integer
                    For Each fFile In dirFiles
                        dirUB = UBound(sFiles) + 1
                        ReDim Preserve sFiles(dirUB)
                        sFiles(dirUB) = sFiles(s)
                        sFiles(dirUB).Name = GetName(fFile, False)
                    Next
                End If
                ' With an empty Destination the wildcard entry itself is later skipped, because
                ' IsFile("") is False.
                sFiles(s).Destination = ""
            End If
        Next

        ' Kontrola všech souborů
        For s = 0 To UBound(sFiles)
            If sFiles(s).Name <> "" Then
                sPath = IIf(sFiles(s).Destination = "", defDir, sFiles(s).Destination) & "\"
                sPath = sPath & IIf(sFiles(s).Folder = "", "", sFiles(s).Folder & "\")
                sPath = sPath & sFiles(s).Name & "." & sFiles(s).Extension
                ' From here on Destination holds the full file path, for example
                ' D:\App\Data\x.mdb. The backup, deletion and folder cleanup all rely on it.
                sFiles(s).Destination = sPath
                Dim myFile As Boolean = IsFile(sPath)
                ' Only database files that exist count toward appByte and lDatabases. A missing
                ' database file is simply not offered.
                If sFiles(s).Database And myFile Then
                    appByte = appByte + FileLen(sPath)
                    If lDatabases <> "" Then lDatabases = lDatabases & ", "
                    lDatabases = lDatabases & sFiles(s).Name & "." & sFiles(s).Extension
                End If

                ' Kontrola verze hlavního programu
                If s = 0 Then
                    If myFile Then
                        defVer = GetVersion(sPath, 3)
                        myFile = (CompareVersions(sFiles(s).Version, defVer) = 0)
                    End If

                    If myFile = False Then
                        MessageBox.Show(IIf(defLge, "Nainstalovaná verze " & sFiles(s).Version & " programu " & appName & " nenalezena.", Nothing) & _
                                        IIf(defLge = False, "Installed version " & sFiles(s).Version & " of program " & appName & " was not found.", _
                                        Nothing), Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End
                    End If
                End If
            End If
        Next

        ' Zobrazení velikostí a místa
        If appByte = 0 Then
            chkRemove.Visible = False : chkBackup.Visible = False
            btnFolder.Visible = False : txtFolder.Visible = False
            lblFolderFree.Visible = False : lblFolderNeed.Visible = False
        Else
            txtFolder.Text = Strings.Left(defDir, 1) & ":\"
            ' Získání volného místa na disku
            freeByte = New System.IO.DriveInfo(txtFolder.Text).TotalFreeSpace
            ' The checkbox starts unchecked, so setting it to False alone would not raise
            ' CheckedChanged. Toggling it forces the handler to run and disable the folder
            ' controls.
            chkBackup.Checked = True : chkBackup.Checked = False
        End If

        ' Změna jazyka a stránky aplikace
        ChangeLanguage(defLge)
        ' ChangeLanguage must run before this call, because SwitchPage reads the captions it sets.
        SwitchPage(defPge)
        If actLnk = False Then lblMadeBy.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' While the uninstall runs, Konec is -1, so no question is asked and the close is always
    ''' cancelled.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim msgTxt As String
        If Konec = 0 Then
            msgTxt = IIf(defLge, "Opravdu chcete ukončit odinstalaci programu " & appName & "?", Nothing)
            msgTxt = msgTxt & IIf(defLge = False, "Are you sure you want to quit " & appName & " setup?", Nothing)
            If MessageBox.Show(msgTxt, Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes _
            Then Konec = 1
        End If
        If Konec <> 1 Then e.Cancel = True
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ZJShareMem.ResetMemory()
    End Sub

    Private Sub lblMadeBy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMadeBy.Click
        If actLnk Then System.Diagnostics.Process.Start(nornenexURL)
    End Sub

    ''' <summary>
    ''' Uses decimal units, and CInt rounds. For example, 1,234,567 falls under the MB case:
    ''' CInt(1.234567) gives "1MB". Case Is checks run in order, so the first threshold the number
    ''' is below wins.
    ''' </summary>
    Private Function FormatNumber(ByVal Number As Long) As String
        Select Case Number
            Case Is < 1000 : Return Number & "B"
            Case Is < 1000000 : Return CInt(Number / 1000) & "kB"
            Case Is < 1000000000 : Return CInt(Number / 1000000) & "MB"
            Case Is < 1000000000000 : Return CInt(Number / 1000000000) & "GB"
            Case Is < 1000000000000000 : Return CInt(Number / 1000000000000) & "TB"
            Case Else : Return Number & "?B"
        End Select
    End Function

    ''' <summary>
    ''' An empty path returns the default False without touching the file system.
    ''' </summary>
    Public Function IsFile(ByVal File As String) As Boolean
        If File = "" Then Exit Function
        Dim F As New System.IO.FileInfo(File)
        Return F.Exists
    End Function

    Public Function IsDir(ByVal Dir As String) As Boolean
        If Dir = "" Then Exit Function
        Dim D As New System.IO.DirectoryInfo(Dir)
        Return D.Exists
    End Function

    ''' <summary>
    ''' Returns True when the file is gone, whether or not it existed. A failed delete shows
    ''' Retry/Cancel: Retry loops back, and Cancel returns False. An empty path returns False.
    ''' </summary>
    Public Function KillFile(ByVal FullFileName As String) As Boolean
        If FullFileName = "" Then Return False
        Dim F As New IO.FileInfo(FullFileName)
        If F.Exists Then
            Do
                Try
                    F.Delete()
                Catch ex As Exception
                    Dim txtMess As String = IIf(defLge, "Některý ze spuštěných programů používá tento soubor.", _
                    "This file is used by some running application.")
                    If MessageBox.Show(ex.Message & NR & txtMess, appName, MessageBoxButtons.RetryCancel, _
                    MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then Return False
                    Continue Do
                End Try
                Exit Do
            Loop
        End If
        Return True
    End Function

    ''' <summary>
    ''' Deletes the folder only when it is empty. If files or subfolders remain, it logs a message
    ''' and returns False. Because of this, folders with leftover database files survive.
    ''' </summary>
    Public Function KillDir(ByVal FullDirPath As String) As Boolean
        If FullDirPath = "" Then Exit Function
        Dim D As New System.IO.DirectoryInfo(FullDirPath)
        If D.Exists Then
            If D.GetFiles.Length > 0 Or D.GetDirectories.Length > 0 Then
                AddText(IIf(defLge, "Některé soubory zůstaly ve složce", "Some files remain in folder") & _
                        NR & NR & FullDirPath)
                Return False
            Else
                Try : D.Delete() : Catch ex As Exception : Return False : End Try
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash. Without the extension it cuts at the last dot, so
    ''' "C:\a\b.c.exe" gives "b.c".
    ''' </summary>
    Public Function GetName(ByRef FullPath As String, Optional ByVal Extension As Boolean = True) As String
        If FullPath = "" Then Return ""
        Dim All() As String = Split(FullPath, "\")
        Dim Name As String = All(UBound(All))
        If Extension Then Return Name Else Return Strings.Left(Name, Name.LastIndexOf("."))
    End Function

    ''' <summary>
    ''' Returns everything before the last backslash, so "C:\a\b.exe" gives "C:\a".
    ''' </summary>
    Public Function GetPath(ByRef FullPath As String) As String
        If FullPath = "" Then Return ""
        Return FullPath.Substring(0, FullPath.LastIndexOf("\"))
    End Function

    Private Function GetLocalLge() As String
        Const LOCALE_SYSTEM_DEFAULT As Integer = &H400
        Const LOCALE_SENGLANGUAGE As Integer = &H1001
        Dim Buffer As String = New String(Chr(0), 256)
        Dim Count As Integer
        Count = GetLocaleInfo(LOCALE_SYSTEM_DEFAULT, LOCALE_SENGLANGUAGE, Buffer, Len(Buffer))
        ' The returned count includes the terminating null, hence Count - 1.
        Return Strings.Left(Buffer, Count - 1)
    End Function

    ''' <summary>
    ''' The arrays are split crosswise: the first holds newVer's parts and the second holds
    ''' oldVer's. The loop walks at most three of newVer's parts and returns the first nonzero
    ''' difference. For example, old "2.1" against new "2.1.5" returns 1 because old runs out. Old
    ''' "2.1.5" against new "2.1" returns 0.
    ''' </summary>
    Private Function CompareVersions(ByVal oldVer As String, ByVal newVer As String) As Integer
        Dim oldArr() As String = Split(newVer, "."), newArr() As String = Split(oldVer, ".")
        Dim i As Integer, V As Integer = 0
        For i = 0 To UBound(oldArr)
            If i > 2 Then CompareVersions = 0 : Exit Function
            If i > UBound(newArr) Then CompareVersions = 1 : Exit Function
            V = CInt(oldArr(i)) - CInt(newArr(i))
            If V Then Exit For
        Next
        Return V
    End Function

    Private Function GetVersion(ByVal FullFileName As String, Optional ByVal Size As Integer = 4) As String
        Dim versName As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FullFileName)
        Return ShortVersion(versName.FileVersion, Size)
    End Function

    Private Function ShortVersion(ByVal Version As String, ByVal Size As Integer) As String
        Do While Version.Split(".").GetUpperBound(0) >= Size
            Version = Version.Substring(0, Version.LastIndexOf("."))
        Loop
        Return Version
    End Function

    Private Sub SwitchPage(ByVal setPge As Integer)
        ' Only a forward move past the welcome page posts the exit message to the shared memory.
        If setPge > 1 And defPge <= 1 Then ZJShareMem.Put("NORNENEX:" & appFile & ":EXIT")
        defPge = setPge
        ' If called from TabControl_Selecting, EnableSwitch is already True and the tab is already
        ' changing, so SelectedIndex is not set. Otherwise, setting it raises Selecting, which
        ' sees the flag and does nothing.
        If Not EnableSwitch Then EnableSwitch = True : TabControl.SelectedIndex = setPge
        EnableSwitch = False
        ' Universal Buttons
        btnBack.Visible = Not (setPge = 0 Or setPge = 3)
        btnNext.Text = IIf(setPge = 2, lInstall, IIf(setPge = 3, lFinish, lNext))
        btnNext.Enabled = setPge <> 3
        ' Page 3 locks the form against closing and starts the worker. The Next button stays
        ' disabled until RunWorkerCompleted.
        If setPge = 3 Then Konec = -1 : bgwUninstall.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Clicking a tab directly goes through SwitchPage so the buttons stay in step. Once the
    ''' uninstall page is reached, tab changes are refused, and so is a jump to it that passes over
    ''' the options page.
    ''' </summary>
    Private Sub TabControl_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl.Selecting
        If EnableSwitch = False Then
            If defPge = 3 Or (TabControl.SelectedIndex = 3 And defPge < 2) Then
                e.Cancel = True
            Else
                EnableSwitch = True
                SwitchPage(TabControl.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        SwitchPage(defPge - 1)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case defPge
            ' On the last page, Konec is set first so that FormClosing lets the form close without
            ' asking.
            Case 3 : Konec = 1 : Close()
            Case Else : SwitchPage(defPge + 1)
        End Select
    End Sub

    ''' <summary>
    ''' Sets every visible text for the chosen language and recomputes the size labels from appByte
    ''' and freeByte. The flag images follow the ImageList order: 0/1 are English color/gray and 2/3
    ''' are Czech color/gray.
    ''' </summary>
    Private Sub ChangeLanguage(ByVal setLge As Boolean)
        defLge = setLge
        If setLge Then   ' Jazykový styl ČESKY
            btnCZ.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            btnEN.ForeColor = Color.FromKnownColor(KnownColor.InactiveCaption)
            btnCZ.ImageIndex = 2 : btnEN.ImageIndex = 1
            ' Titlovky a menu
            Text = " Odebrat " & appName & " " & defVer
            tbpWelcome.Text = "   Uvítání   "
            tbpOptions.Text = "   Možnosti   "
            tbpUninstall.Text = "  Odebrání   "
            gbxLingua.Text = "Choose your language"
            lNext = "Pokračovat" : lFinish = "Konec" : lInstall = "Odebrat"
            btnNext.Text = lNext : btnBack.Text = "Zpátky"
            ' Jazyková stránka
            lblLingua.Text = "Klikněte na Pokračovat"
            ' Welcome stránka
            lblWelcomeHead.Text = "Vítejte do odinstalace programu ObvoZo " & appName
            lblWelcomeInfo.Text = "Software " & appName & " verze " & defVer & " bude odebrán z umístění:"
            lblWelcomeNote.Text = "Prosím ukončete všechny spuštěné instance softwaru " & appName & " před pokračováním jeho odebrání."
            lblWelcomeNext.Text = "Klikněte na tlačítko POKRAČOVAT v odinstalaci."
            ' Option stránka
            gbxFolder.Text = "Databáze"
            ' When appByte is 0, the backup controls are hidden by Load, and the text only tells
            ' the user to start the uninstall.
            If appByte = 0 Then
                lblFolder.Text = NR & "Odebíraný software neobsahuje databázové soubory." & NR & NR & _
                                    "Můžete zahájit odinstalaci kliknutím na tlačítko ODEBRAT."
            Else
                lblFolder.Text = "Odebíraný software obsahuje databázové soubory:" & NR & _
                                    lDatabases & NR & "Vyberte si možnosti níže a zahajte odinstalaci tlačítkem ODEBRAT."
            End If
            chkRemove.Text = "Chci odebrat i databázové soubory"
            chkBackup.Text = "Chci zazálohovat databázové soubory do tohoto umístění:"
            btnFolder.Text = "Procházet..."
            lblFolderNeed.Text = "Potřebné místo: " & FormatNumber(appByte)
            lblFolderFree.Text = "Volné místo: " & FormatNumber(freeByte)
            fbdFolder.Description = "Zvolte složku, kam se mají databáze zazálohovat:"
        Else   ' Jazykový styl ANGLICKY
            btnEN.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            btnCZ.ForeColor = Color.FromKnownColor(KnownColor.InactiveCaption)
            btnEN.ImageIndex = 0 : btnCZ.ImageIndex = 3
            ' Titlovky a menu
            Text = " Uninstall " & appName & " " & defVer
            tbpWelcome.Text = "  Welcome  "
            tbpOptions.Text = "  Options  "
            tbpUninstall.Text = "  Uninstallation  "
            gbxLingua.Text = "Zvolte si jazyk"
            lNext = "Next" : lFinish = "End" : lInstall = "Uninstall"
            btnNext.Text = lNext : btnBack.Text = "Back"
            ' Jazyková stránka
            lblLingua.Text = "Click  Next  to  continue"
            ' Welcome stránka
            lblWelcomeHead.Text = "Welcome to the ObvoZo " & appName & " Setup program "
            lblWelcomeInfo.Text = "Setup will remove the software " & appName & " version " & defVer & " from:"
            lblWelcomeNote.Text = "Please exit all running instances of software " & appName & "  before you will continue uninstalling."
            lblWelcomeNext.Text = "Click on button NEXT to continue with the Setup."
            ' Option stránka
            gbxFolder.Text = "Databases"
            If appByte = 0 Then
                lblFolder.Text = NR & _
                                 "Software " & appName & " does not contain database files." & NR & NR & _
                                 "You may start to remove software by clicking on UNINSTALL."
            Else
                lblFolder.Text = "Software " & appName & " contains database files:" & NR & _
                                 lDatabases & NR & "Select any options below and click on UNINSTALL the software."
            End If
            chkRemove.Text = "I want to remove database files"
            chkBackup.Text = "I want backup database files to this destination:"
            btnFolder.Text = "Browse..."
            lblFolderNeed.Text = "Space required: " & FormatNumber(appByte)
            lblFolderFree.Text = "Space available: " & FormatNumber(freeByte)
            fbdFolder.Description = "Select the folder to backup database files in:"
        End If
    End Sub

    Private Sub btnEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEN.Click
        ChangeLanguage(False)
    End Sub

    Private Sub btnCZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCZ.Click
        ChangeLanguage(True)
    End Sub

    Private Sub chkBackup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
        Dim backUpFolders As Boolean
        backUpFolders = chkBackup.Checked
        btnFolder.Enabled = backUpFolders
        txtFolder.Enabled = backUpFolders
        lblFolderNeed.Enabled = backUpFolders
        lblFolderFree.Enabled = backUpFolders
    End Sub

    ''' <summary>
    ''' The chosen folder is created at once. Free space is then read from the drive named by its
    ''' first letter.
    ''' </summary>
    Private Sub btnFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        fbdFolder.SelectedPath = txtFolder.Text
        If fbdFolder.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = fbdFolder.SelectedPath
            Dim destDir As New System.IO.DirectoryInfo(txtFolder.Text)
            destDir.Create()
            ' Získání volného místa na disku
            freeByte = New System.IO.DriveInfo(Strings.Left(txtFolder.Text, 1)).TotalFreeSpace
            lblFolderFree.Text = IIf(defLge, "Volné místo: ", Nothing) & IIf(defLge = False, "Space available: ", Nothing) & _
            FormatNumber(freeByte)
        End If
    End Sub

    Private Sub SetText(ByVal [Text] As String)
        If (lblInstall.InvokeRequired) Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {[Text]})
        Else
            lblInstall.Text = [Text]
        End If
    End Sub

    ''' <summary>
    ''' Each entry is separated by three line breaks. The caret moves to the end so the newest entry
    ''' stays visible.
    ''' </summary>
    Private Sub AddText(ByVal [Text] As String)
        If (txtInstall.InvokeRequired) Then
            Dim d As New AddTextCallback(AddressOf AddText)
            Me.Invoke(d, New Object() {[Text]})
        Else
            txtInstall.Text = txtInstall.Text & NR & NR & NR & [Text]
            txtInstall.SelectionStart = Len(txtInstall.Text)
            txtInstall.SelectionLength = 0
            txtInstall.ScrollToCaret()
        End If
    End Sub

    ' ========== UNINSTALL ==========
    Private Sub bgwUninstall_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUninstall.DoWork
        ' Runs on a worker thread. All UI updates inside Uninstall must go through SetText,
        ' AddText or ReportProgress.
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Uninstall(worker, e)
    End Sub

    Private Sub bgwUninstall_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwUninstall.ProgressChanged
        pgbInstall.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after Uninstall returns or stops on an error, which it then shows in
    ''' place of the removal message. Setting Konec to 1 lets End close the form without a question.
    ''' </summary>
    Private Sub bgwUninstall_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUninstall.RunWorkerCompleted
        ' Reset shared memory
        ZJShareMem.ResetMemory()
        If e.Error IsNot Nothing Then
            AddText(e.Error.Message & NR & NR & IIf(defLge, "Software " & appName & " nebyl odstraněn celý.", Nothing) & _
                    IIf(defLge = False, "Software " & appName & " was not removed completely.", Nothing))
        Else
            AddText(IIf(defLge, "Software " & appName & " byl odstraněn z Vašeho počítače.", Nothing) & _
                    IIf(defLge = False, "Software " & appName & " was removed from your computer.", Nothing))
        End If
        SetText(IIf(defLge, "Klikněte na tlačítko KONEC.", Nothing) & _
                IIf(defLge = False, "Click on button END.", Nothing))
        btnNext.Enabled = True : Konec = 1
    End Sub

    ''' <summary>
    ''' Works in a fixed order: back up the databases, delete the files, run AddToUninstall, remove
    ''' the emptied folders, the shortcuts, and finally the registry key. Backup must come before
    ''' deletion, because the database files may be removed next.
    ''' </summary>
    Private Sub Uninstall(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim myFile As mySourceFiles, delFiles As Boolean
        Dim i As Integer, Count As Integer, All As Integer, dirColl As New ArrayList
        If chkBackup.Checked Then
            SetText(IIf(defLge, "Probíhá záloha databází...", Nothing) & IIf(defLge = False, "Databases are backuping...", Nothing))
            For Each myFile In sFiles
                ' Each existing database file is copied flat into the backup folder, so its
                ' subfolder structure is lost.
                If myFile.Database And IsFile(myFile.Destination) Then FileCopy(myFile.Destination, txtFolder.Text & "\" & myFile.Name & "." & myFile.Extension)
            Next
            AddText(IIf(defLge, "Soubory " & lDatabases & " byly zálohovány do", Nothing) & IIf(defLge = False, "Files " & lDatabases & " were backuped to", Nothing) & NR & NR & txtFolder.Text)
        End If
        SetText(IIf(defLge, "Probíhá odstraňování souborů...", Nothing) & IIf(defLge = False, "Files are removing...", Nothing))
        All = UBound(sFiles) + 1
        For Each myFile In sFiles
            delFiles = IsFile(myFile.Destination)
            ' A file lying directly in the Windows system folder is never deleted.
            If delFiles Then delFiles = GetPath(myFile.Destination) <> Environment.GetFolderPath(Environment.SpecialFolder.System)
            ' Database files are deleted only when the user ticked removal.
            If delFiles And myFile.Database Then delFiles = chkRemove.Checked
            If delFiles Then KillFile(myFile.Destination)
            ' Collects each distinct folder that held a deleted file, so it can be removed
            ' afterwards if it is empty.
            If delFiles Then If Not dirColl.Contains(GetPath(myFile.Destination)) Then dirColl.Add(GetPath(myFile.Destination))
            ' Progress counts every entry, skipped ones included. For example, entry 3 of 12
            ' reports 25.
            Count = Count + 1 : worker.ReportProgress((Count / All) * 100)
        Next

        ' AddToUninstall
        AddToUninstall()

        ' Smazání adresářů
        Dim mySortingDirs As New mySortDirs
        ' Sorting by descending path length removes nested folders before their parents. For
        ' example, C:\P\X\Data goes before C:\P\X, so the parent can be empty when its turn comes.
        dirColl.Sort(mySortingDirs)
        Dim delDir As String
        For Each delDir In dirColl
            KillDir(delDir)
        Next

        ' Smazání zástupců
        SetText(IIf(defLge, "Probíhá odstraňování zástupců...", Nothing) & IIf(defLge = False, "Shortcuts are removing...", Nothing))
        Dim shortAllUsers As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\" & appName
        Dim shortPlocha As String, shortFile As String
        If IsDir(shortAllUsers) Then
            For i = 0 To UBound(sFiles)
                If LCase(sFiles(i).Extension) = "exe" Then
                    ' Entry 0 maps to the appName shortcut. The Uninstall.exe entry that Load adds
                    ' maps to the uninstall shortcut, trying the Czech name first and then the
                    ' English one. Any other exe maps to its own name.
                    Select Case i
                        Case 0 : shortFile = appName
                        Case Array.FindIndex(sFiles, Function(f) f.Name = "Uninstall" And f.Extension = "exe")
                            shortFile = "Odebrat " & appName
                            If Not IsFile(shortAllUsers & "\" & shortFile & ".lnk") Then shortFile = "Uninstall " & appName
                        Case Else : shortFile = sFiles(i).Name
                    End Select
                    KillFile(shortAllUsers & "\" & shortFile & ".lnk")
                End If
            Next
            ' Also removes the uninstall shortcut named in the current language. A missing file
            ' still counts as success.
            KillFile(shortAllUsers & "\" & IIf(defLge, "Odebrat ", Nothing) & IIf(defLge = False, "Uninstall ", Nothing) & appName & ".lnk")
            KillDir(shortAllUsers)
        End If
        shortPlocha = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        KillFile(shortPlocha & "\" & appName & ".lnk")

        ' Smazání registru
        SetText(IIf(defLge, "Probíhá čištění registru...", Nothing) & IIf(defLge = False, "Register is cleaning...", Nothing))
        ' Removes the uninstall entry built from appFile in Load. This is the last step, so the
        ' entry remains if anything before it throws.
        clsNGSRegistry.DeleteKey(4, regPath, True)
    End Sub

    Private Class mySortDirs : Implements IComparer
        Private Function IComparer_Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Arguments are swapped, so the comparison orders by descending string length.
            Return Len(y).CompareTo(Len(x))
        End Function
    End Class
    ' ========== UNINSTALL ==========
End Class
