' Runs an uninstall wizard in two processes. The first copies its own executable to the temp
' folder, starts that copy with the install folder as an argument and closes. The copy checks the
' installed version, expands sFiles into real paths and database totals, and walks the user
' through tab pages 0 to 3. Entering page 3 starts bgwUninstall, whose Uninstall routine backs up
' and deletes files, empty folders, shortcuts and registry entries on a worker thread and reports
' to the UI through SetText and AddText. Konec decides whether FormClosing asks, closes or
' refuses, and the ZJShareMem block opened in Load is reset when the work ends and when the form
' closes.
Imports System.Math
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Collections
Imports System.ComponentModel

Public Class frmMain
    'apis
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    'deklarace promennych
    Dim defDir As String
    ''' <summary>
    ''' Installed version read from the first sFiles entry's file, cut to three parts; shown in the
    ''' title and welcome text.
    ''' </summary>
    Dim defVer As String
    ''' <summary>
    ''' Key under the Uninstall branch named by appSafeName, deleted at the end of Uninstall.
    ''' </summary>
    Dim regPath As String
    ''' <summary>
    ''' Result of getPlatform, which getSFPath uses to choose per-user folders.
    ''' </summary>
    Dim WinName As String
    Dim NR As String = vbCrLf
    Dim ZJShareMem As New mySharedMemory
    ''' <summary>
    ''' Free bytes on the backup drive: the root of defDir at load, or the drive picked through
    ''' btnFolder.
    ''' </summary>
    Dim freeByte As Long
    ''' <summary>
    ''' Total size of the database files that exist. Zero hides all backup controls and selects the
    ''' "no databases" text.
    ''' </summary>
    Dim appByte As Long
    ''' <summary>
    ''' Close state read by FormClosing: 0 asks the user, 1 closes without asking, and -1 (set while
    ''' the worker runs) cancels the close silently.
    ''' </summary>
    Dim Konec As Integer
    ''' <summary>
    ''' Evaluated once at construction. Non-admins may close without a question but cannot leave the
    ''' first pages, because changeLanguage sets DisableSwitch.
    ''' </summary>
    Dim Admin As Boolean = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)

    ''' <summary>
    ''' True only in the launching instance, which copies itself to temp, starts the copy and closes
    ''' without doing any checks.
    ''' </summary>
    Dim Unload As Boolean
    'promene pro prepinani
    Dim EnableSwitch As Boolean
    ''' <summary>
    ''' Set for non-admin users. It blocks tab clicks and hides Next on every page except page 0.
    ''' </summary>
    Dim DisableSwitch As Boolean
    ''' <summary>
    ''' Button captions for the current language, filled by changeLanguage before SwitchPage reads
    ''' them.
    ''' </summary>
    Dim lBack As String
    Dim lNext As String
    Dim lInstall As String
    Dim lFinish As String
    ''' <summary>
    ''' Comma-separated names of the existing database files, e.g. "a.mdb, b.mdb", used in the
    ''' options text and the backup report.
    ''' </summary>
    Dim lDatabases As String
    'pocatek
    Public Sub New()
        ' GetCommandLineArgs strips the quotes from the argument written at step 55, so /"C:\Prog"
        ' arrives as /C:\Prog and dropping the first character gives C:\Prog.
        Dim cmdArg As String() = Environment.GetCommandLineArgs
        'vytazeni instalacniho adresare
        If cmdArg.Length > 1 Then
            defDir = Strings.Right(cmdArg(1), Len(cmdArg(1)) - 1)
        Else
            Dim nResult As Integer
            Dim TempPath, TempFile As String
            ' create a temp folder
            TempPath = Space$(255)
            nResult = GetTempPath(255, TempPath)
            TempPath = Strings.Left(TempPath, nResult)
            ' create a temp file in the temp folder
            TempFile = TempPath & IIf(Strings.Right(TempPath, 1) = "\" Or Strings.Right(TempPath, 1) = "/", "", "\") & GetName(Application.ExecutablePath)
            ' An old copy in temp must go first; if the user cancels the retry prompt, the process
            ' ends without starting anything.
            If KillFile(TempFile) = False Then End
            FileCopy(Application.ExecutablePath, TempFile)
            Dim NewProcess As New Process
            NewProcess.StartInfo.WorkingDirectory = TempPath
            NewProcess.StartInfo.FileName = TempFile
            defDir = GetFolder(Application.ExecutablePath)
            ' The folder is quoted so spaces survive; the leading slash is what the constructor
            ' strips in the relaunched copy.
            NewProcess.StartInfo.Arguments = "/" & Chr(34) & defDir & Chr(34)
            NewProcess.Start()
            ' Load and Activated read this flag to hide the form and close it at once.
            Unload = True
        End If
        InitializeComponent()
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The launching instance skips every check; its form is hidden and then closed by
        ' frmMain_Activated.
        If Unload = True Then Me.Visible = False : Exit Sub
        ' Ends when another process of the same name is running; the launching instance may still
        ' be closing, so each other one is given a few seconds to end first.
        For Each other As Process In Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            If other.Id <> Process.GetCurrentProcess.Id AndAlso Not other.WaitForExit(5000) Then End
        Next
        Dim I As Integer
        Dim vInstaled As Boolean
        'verze souboru
        With FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)
            ' Appends major.minor of this executable, e.g. " 2.1", to the existing label text.
            lblMadeBy.Text = lblMadeBy.Text & " " & .FileMajorPart & "." & .FileMinorPart
        End With
        Me.Icon = My.Resources.UnIcon
        'zjisteni jazyka
        WinName = getPlatform()
        ' defLge True means Czech texts. With autoLge set, it follows the language name of the
        ' user's locale.
        If autoLge Then defLge = (GetLocalLge() = "Czech")
        'reg klic
        regPath = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & appSafeName
        txtWelcome.Text = defDir
        ' The caret moves to the end so that the tail of a long path stays visible in the box.
        txtWelcome.SelectionStart = Len(txtWelcome.Text)
        txtWelcome.SelectionLength = 0
        'zjisteni souboru
        loadFiles()
        'kontrola existence
        If Not IsFolder(defDir) Then
            MessageBox.Show(IIf(defLge, "Nenalezena cesta k programu " & appName & ".", "Path to program " & appName & " was not found."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        ' Adds the uninstaller executable to the list so that it is deleted and its shortcut
        ' handled. The entry has no Version and is not a database.
        ReDim Preserve sFiles(UBound(sFiles) + 1)
        With sFiles(UBound(sFiles))
            .Name = "Uninstall"
            .Extension = "exe"
            .Size = 75
        End With
        ' Entries with an empty Name are folder patterns. They get no file destination here and
        ' are expanded in the next loop.
        For I = 0 To UBound(sFiles)
            If sFiles(I).Name <> "" Then sFiles(I).Destination = getSFPath(sFiles(I)) & "\" & sFiles(I).Name & "." & sFiles(I).Extension
        Next
        'verze
        If IsFile(sFiles.First.Destination) Then
            defVer = GetVersion(sFiles.First.Destination, 3)
            If CompareVersions(sFiles.First.Version, defVer) = 0 Then vInstaled = True
        End If
        If vInstaled = False Then
            MessageBox.Show(IIf(defLge, "Nainstalovaná verze " & sFiles(0).Version & " programu " & appName & " nenalezena.", "Installed version " & sFiles(0).Version & " of program " & appName & " was not found."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        'soubory
        Dim sFile As String
        Dim FilesInDir As String()
        Dim foundFile As String
        Dim iFile As mySourceFiles
        Dim iUbound As Integer
        ' The upper bound is evaluated once, so entries appended inside the loop are not
        ' revisited. They all have a Name anyway.
        For I = 0 To UBound(sFiles)
            If sFiles(I).Name = "" Then
                sFile = getSFPath(sFiles(I))
                If IsFolder(sFile) Then
                    ' Every file with the pattern's extension in the resolved folder becomes its
                    ' own entry, unless some entry already has that destination (compared
                    ' case-insensitively).
                    FilesInDir = Directory.GetFiles(sFile, "*." & sFiles(I).Extension)
                    For Each foundFile In FilesInDir
                        vInstaled = True
                        For Each iFile In sFiles
                            If LCase(iFile.Destination) = LCase(foundFile) Then vInstaled = False
                        Next
                        If vInstaled Then
                            iUbound = UBound(sFiles) + 1
                            ReDim Preserve sFiles(iUbound)
                            ' The copy inherits the pattern's flags such as Database and
                            ' OnlyRemove; only the name without extension and the full path are
                            ' replaced.
                            sFiles(iUbound) = sFiles(I)
                            sFiles(iUbound).Name = GetName(foundFile, False)
                            sFiles(iUbound).Destination = foundFile
                        End If
                    Next
                End If
                ' Clearing the pattern's Destination makes IsFile fail for it, so later loops skip
                ' the pattern itself.
                sFiles(I).Destination = ""
            End If
        Next
        ' Only database entries whose file exists count toward appByte and the listed names.
        For I = 0 To UBound(sFiles)
            If IsFile(sFiles(I).Destination) = True And sFiles(I).Database = True Then
                appByte = appByte + FileLen(sFiles(I).Destination)
                If lDatabases <> "" Then lDatabases = lDatabases & ", "
                lDatabases = lDatabases & sFiles(I).Name & "." & sFiles(I).Extension
            End If
        Next
        If appByte = 0 Then
            chkRemove.Visible = False
            chkBackup.Visible = False
            btnFolder.Visible = False
            txtFolder.Visible = False
            lblFolderFree.Visible = False
            lblFolderNeed.Visible = False
        Else
            ' The backup target defaults to the root of defDir's drive: D:\Prog gives D:\, /opt/Prog
            ' gives /.
            txtFolder.Text = IO.Path.GetPathRoot(defDir)
            ' Measures free space on that root, which is where the backup goes by default.
            freeByte = (New System.IO.DriveInfo(txtFolder.Text)).TotalFreeSpace
            ' Toggling raises CheckedChanged twice and leaves backup unchecked, with the folder
            ' box, button and space labels disabled.
            chkBackup.Checked = True
            chkBackup.Checked = False
        End If
        ' changeLanguage must run before switchPage, because it fills lNext, lInstall and lFinish
        ' and sets DisableSwitch, which SwitchPage reads.
        changeLanguage(defLge)
        switchPage(defPge)
        If actLnk = False Then lblMadeBy.Cursor = Cursors.Default
        ' The block is opened only in the relaunched copy. SwitchPage writes to it, and FormClosed
        ' and RunWorkerCompleted reset it.
        ZJShareMem.Open("NORNENEX")
    End Sub
    ''' <summary>
    ''' Builds the folder of an entry. It starts from defDir; on 7, Vista or XP, OnlyRemove entries
    ''' use AppData\sCompany and database entries use Documents\sCompany, with Database winning when
    ''' both are set. A non-empty Destination overrides all of these, and Folder is appended last: a
    ''' Database entry with Folder "Data" on 7 gives Documents\sCompany\Data.
    ''' </summary>
    Private Function getSFPath(ByVal sfFile As mySourceFiles) As String
        getSFPath = defDir
        If WinName = "7" Or WinName = "Vista" Or WinName = "XP" Then
            If sfFile.OnlyRemove Then getSFPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & sCompany
            If sfFile.Database Then getSFPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & sCompany
        End If
        getSFPath = IIf(sfFile.Destination = "", getSFPath, sfFile.Destination)
        getSFPath = getSFPath & IIf(sfFile.Folder = "", "", "\" & sfFile.Folder)
    End Function
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.VisibleChanged
        ' The launching instance closes as soon as it is shown, or hidden by Load where no
        ' activation follows; Konec = 1 skips the quit question.
        If Unload = True Then Konec = 1 : Me.Close()
    End Sub
    ''' <summary>
    ''' Non-admins close without a question. Konec 0 asks for confirmation. Konec -1, set while the
    ''' uninstall runs, is neither 0 nor 1, so the close is cancelled without asking.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim vMsg As String
        If Admin = False Then Konec = 1
        If Konec = 0 Then
            vMsg = If(defLge, "Opravdu chcete ukončit odinstalaci programu " & appName & "?", "Are you sure you want to quit " & appName & " setup?")
            If MessageBox.Show(vMsg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Konec = 1
        End If
        If Konec <> 1 Then e.Cancel = True
    End Sub
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The launching instance never opened the block, because Load exits early there, so only
        ' the relaunched copy resets it.
        If Unload = False Then ZJShareMem.ResetMemory()
    End Sub
    ''' <summary>
    ''' The first matching substring of the OS name wins, so the order matters when a name holds
    ''' more than one. A name with none of them gives "unknown", and getSFPath then keeps the
    ''' defDir-based paths.
    ''' </summary>
    Private Function getPlatform() As String
        If My.Computer.Info.OSFullName.Contains("98") Then Return "98"
        If My.Computer.Info.OSFullName.Contains("2000") Then Return "2000"
        If My.Computer.Info.OSFullName.Contains("XP") Then Return "XP"
        If My.Computer.Info.OSFullName.Contains("Me") Then Return "Me"
        If My.Computer.Info.OSFullName.Contains("Vista") Then Return "Vista"
        If My.Computer.Info.OSFullName.Contains("7") Then Return "7"
        Return "unknown"
    End Function
    Private Sub lblMadeBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMadeBy.Click
        If actLnk = True Then Process.Start(sURL)
    End Sub
    ''' <summary>
    ''' Uses decimal steps of 1000, and CInt rounds: 1,536,000 gives 1.536 and "2MB", while 999,600
    ''' gives 999.6 and "1000kB".
    ''' </summary>
    Private Function FormatNumber(ByVal Number As Long) As String
        Select Case Number
            Case Is < 1000 'B
                Return Number & "B"
            Case Is < 1000000 'kB
                Return CInt(Number / 1000) & "kB"
            Case Is < 1000000000 'MB
                Return CInt(Number / 1000000) & "MB"
            Case Is < 1000000000000 'GB
                Return CInt(Number / 1000000000) & "GB"
            Case Is < 1000000000000000 'TB
                Return CInt(Number / 1000000000000) & "TB"
            Case Else
                Return Number & "?B"
        End Select
    End Function
    ''' <summary>
    ''' Empty paths and paths that raise an exception return False, the default Boolean result; a
    ''' missing file also returns False.
    ''' </summary>
    Public Function IsFile(ByVal Soubor As String) As Boolean
        If Soubor = "" Then Exit Function
        Dim FileWork As IO.FileInfo
        Try
            FileWork = New IO.FileInfo(Soubor)
            If FileWork.Exists = False Then
                IsFile = False
            Else
                Return True
            End If
        Catch
            IsFile = False
        End Try
    End Function
    ''' <summary>
    ''' Returns False for empty paths, for the listed system folder names (judged by the last path
    ''' part), for hidden directories with exactly those attribute sets, and on any exception. Drive
    ''' roots return True directly.
    ''' </summary>
    Public Function IsFolder(ByVal Folder As String) As Boolean
        If Folder = "" Then Exit Function
        Dim DirWork As IO.DirectoryInfo
        Select Case LCase(GetName(Folder))
            Case "system volume information", "documents and settings", "recycler", "$recycle.bin", "recycled", "windows", "programdata", "msocache", "users" : Exit Function
        End Select
        Try
            DirWork = New IO.DirectoryInfo(Folder)
            If DirWork.Exists = False Then
                IsFolder = False
            Else
                If DirWork.Root.ToString = DirWork.FullName Then
                    Return True
                ElseIf DirWork.Attributes = (IO.FileAttributes.Hidden Or IO.FileAttributes.Directory) Or DirWork.Attributes = (IO.FileAttributes.Hidden Or IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory) Or DirWork.Attributes = (IO.FileAttributes.Hidden Or IO.FileAttributes.System Or IO.FileAttributes.Directory) Then
                    IsFolder = False
                Else
                    ' Listing *.txt probes read access: a denied folder throws and ends in the
                    ' Catch branch, which returns False.
                    DirWork.GetFiles("*.txt", SearchOption.TopDirectoryOnly)
                    Return True
                End If
            End If
        Catch
            IsFolder = False
        End Try
    End Function
    ''' <summary>
    ''' Retries the delete until it succeeds or the user picks Cancel, which returns False. A file
    ''' that does not exist counts as removed; an empty path returns False.
    ''' </summary>
    Public Function KillFile(ByVal FullFileName As String) As Boolean
        If FullFileName = "" Then Exit Function
        While True
            Dim FInfo As IO.FileInfo
            Try
                FInfo = New IO.FileInfo(FullFileName)
                If FInfo.Exists Then FInfo.Delete()
            Catch ex As Exception
                Dim MsgTemp As String = IIf(defLge, "Některý ze spuštěných programů používá tento soubor.", "This file is used by some running application.")
                If MessageBox.Show(ex.Message & NR & MsgTemp, Me.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                    KillFile = False
                    Exit Function
                End If
                Continue While
            End Try
            Exit While
        End While
        Return True
    End Function
    ''' <summary>
    ''' Deletes the folder only when it is empty. A non-empty folder is reported in txtInstall and
    ''' opened for the user, and False is returned. A missing folder returns True and an empty path
    ''' returns False.
    ''' </summary>
    Public Function KillDir(ByVal FullDirPath As String) As Boolean
        If FullDirPath = "" Then Exit Function
        Dim FInfo As New IO.DirectoryInfo(FullDirPath)
        If FInfo.Exists Then
            If FInfo.GetFiles().Length > 0 Or FInfo.GetDirectories().Length > 0 Then
                ' AddText marshals to the UI thread, so this is safe to call from the uninstall
                ' worker.
                AddText(IIf(defLge, "Některé soubory zůstaly ve složce", "Some files remain in folder") & NR & NR & FullDirPath)
                ' Where no file manager can show the folder, the removal goes on; the box names it.
                Try
                    Process.Start(FullDirPath)
                Catch ex As System.ComponentModel.Win32Exception
                End Try
                Return False
            Else
                Try
                    FInfo.Delete()
                Catch ex As Exception
                    Return False
                End Try
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns the part after the last backslash or slash. With dExtension False the name must
    ''' contain a dot, e.g. C:\A\data.mdb gives "data".
    ''' </summary>
    Public Function GetName(ByVal dPath As String, Optional ByVal dExtension As Boolean = True) As String
        If dPath = "" Then Return ""
        Dim Akt As String()
        GetName = ""
        Akt = dPath.Split("\/".ToCharArray)
        GetName = Akt(UBound(Akt))
        If Not dExtension Then GetName = Strings.Left(GetName, GetName.LastIndexOf("."))
    End Function
    ''' <summary>
    ''' C:\A\b.exe gives C:\A, /a/b gives /a; a path without a backslash or slash gives "".
    ''' </summary>
    Public Function GetFolder(ByVal dPath As String) As String
        If dPath = "" Then Return ""
        GetFolder = ""
        If dPath.LastIndexOfAny("\/".ToCharArray) = -1 Then Exit Function
        GetFolder = Strings.Left(dPath, dPath.LastIndexOfAny("\/".ToCharArray))
    End Function
    ''' <summary>
    ''' The API returns the character count including the terminating null, which is why one
    ''' character is dropped. Load compares the result with "Czech".
    ''' </summary>
    Private Function GetLocalLge() As String
        Dim LCode As Integer = &H400
        Dim LType As Integer = &H1001
        Dim res As String = New String(Chr(0), 256)
        Dim resLen As Integer = GetLocaleInfo(LCode, LType, res, Len(res))
        Return Strings.Left(res, resLen - 1)
    End Function
    ''' <summary>
    ''' Compares at most three parts and returns newVer minus oldVer at the first part that differs:
    ''' old 2.1.5 and new 2.1.7 give 2. New having more parts than old returns 1, and new 2.1
    ''' against old 2.1.5 returns 0.
    ''' </summary>
    Private Function CompareVersions(ByVal oldVer As String, ByVal newVer As String) As Integer
        Dim strNew() As String = Split(newVer, ".")
        Dim strOld() As String = Split(oldVer, ".")
        Dim ElINT As Integer
        Dim I As Integer
        For I = 0 To UBound(strNew)
            If I > 2 Then Return 0
            If I > UBound(strOld) Then Return 1
            ElINT = CInt(strNew(I)) - CInt(strOld(I))
            If ElINT <> 0 Then Exit For
        Next
        Return ElINT
    End Function
    Private Function GetVersion(ByVal FullFileName As String, Optional ByVal Size As Integer = 4) As String
        Dim FileVer As FileVersionInfo = FileVersionInfo.GetVersionInfo(FullFileName)
        Return ShortVersion(FileVer.FileVersion, Size)
    End Function
    Private Function ShortVersion(ByVal Version As String, ByVal Size As Integer) As String
        While Version.Split(".").GetUpperBound(0) >= Size
            Version = Version.Substring(0, Version.LastIndexOf("."))
        End While
        Return Version
    End Function
    ''' <summary>
    ''' Used by the buttons and by TabControl_Selecting. Going forward from page 1 posts an exit
    ''' message naming appSafeName to the shared block.
    ''' </summary>
    Private Sub SwitchPage(ByVal setPge As Integer)
        If setPge > defPge And defPge = 1 Then ZJShareMem.Put("NORNENEX:" & appSafeName & ":EXIT")
        defPge = setPge
        ' Called from the buttons, it sets the guard so the Selecting event passes the index
        ' change through. Called from Selecting, the guard is already set, so the tab changes on
        ' its own.
        If Not EnableSwitch Then EnableSwitch = True : TabControl.SelectedIndex = setPge
        EnableSwitch = False
        btnBack.Visible = Not (setPge = 0 Or setPge = 3)
        btnNext.Text = IIf(setPge = 2, lInstall, IIf(setPge = 3, lFinish, lNext))
        btnNext.Enabled = (setPge <> 3)
        btnNext.Visible = Not DisableSwitch Or setPge = 0
        ' Page 3 is final. Konec -1 blocks closing and Next stays disabled until
        ' RunWorkerCompleted.
        If setPge = 3 Then
            Konec = -1
            bgwUninstall.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' User tab clicks go through SwitchPage. They are refused on page 3 and for non-admins.
    ''' </summary>
    Private Sub TabControl_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl.Selecting
        If EnableSwitch = False Then
            If defPge = 3 Or DisableSwitch Then
                e.Cancel = True
            Else
                EnableSwitch = True
                SwitchPage(e.TabPageIndex)
            End If
        End If
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.SwitchPage(defPge - 1)
    End Sub
    ''' <summary>
    ''' On page 3 the button reads lFinish and is enabled only after the worker has completed, so it
    ''' closes without the quit question.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case defPge
            Case 3
                Konec = 1
                Me.Close()
            Case Else
                SwitchPage(defPge + 1)
        End Select
    End Sub
    ''' <summary>
    ''' Besides swapping all texts, it applies the admin warning and sets DisableSwitch. It rebuilds
    ''' the size labels from appByte and freeByte, and the language box caption is written in the
    ''' other language.
    ''' </summary>
    Private Sub changeLanguage(ByVal setLge As Boolean)
        If Admin Then
            lblWelcomeNext.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            lblWelcomeStop.Visible = False
        Else
            lblWelcomeNext.ForeColor = Color.FromArgb(192, 0, 0)
            lblWelcomeStop.Visible = True
            DisableSwitch = True
        End If
        defLge = setLge
        If setLge Then
            btnCZ.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            btnEN.ForeColor = Color.FromKnownColor(KnownColor.InactiveCaption)
            btnCZ.ImageIndex = 2
            btnEN.ImageIndex = 1
            Me.Text = " Odebrat " & appName & " " & defVer
            tbpWelcome.Text = "   Uvítání   "
            tbpOptions.Text = "   Možnosti   "
            tbpUninstall.Text = "  Odebrání   "
            gbxLingua.Text = "Choose your language"
            lNext = "Pokračovat"
            lFinish = "Konec"
            lInstall = "Odebrat"
            btnNext.Text = lNext
            btnBack.Text = "Zpátky"
            lblLingua.Text = "Klikněte na Pokračovat"
            lblWelcomeHead.Text = "Vítejte do odinstalace programu " & appName
            lblWelcomeInfo.Text = "ObvoZo " & appName & " verze " & defVer & " bude odebrán z umístění:"
            lblWelcomeNote.Text = "Prosím ukončete všechny spuštěné instance softwaru " & appName & " před pokračováním jeho odebrání."
            If Admin Then
                lblWelcomeNext.Text = "Klikněte na tlačítko POKRAČOVAT v odinstalaci."
            Else
                lblWelcomeNext.Text = "Nemáte administrátorské oprávnění pro odinstalování softwaru."
                lblWelcomeStop.Text = "Spusťte instalaci pravým klikem přes volbu Spustit jako správce."
            End If
            gbxFolder.Text = "Databáze"
            If appByte = 0 Then
                lblFolder.Text = NR & "Odebíraný software neobsahuje databázové soubory." & NR & NR & "Můžete zahájit odinstalaci kliknutím na tlačítko ODEBRAT."
            Else
                lblFolder.Text = "Odebíraný software obsahuje databázové soubory:" & NR & lDatabases & NR & "Vyberte si možnosti níže a zahajte odinstalaci tlačítkem ODEBRAT."
            End If
            chkRemove.Text = "Chci odebrat i databázové soubory"
            chkBackup.Text = "Chci zazálohovat databázové soubory do tohoto umístění:"
            btnFolder.Text = "Procházet..."
            lblFolderNeed.Text = "Potřebné místo: " & FormatNumber(appByte)
            lblFolderFree.Text = "Volné místo: " & FormatNumber(freeByte)
            fbdFolder.Description = "Zvolte složku, kam se mají databáze zazálohovat:"
        Else
            btnEN.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            btnCZ.ForeColor = Color.FromKnownColor(KnownColor.InactiveCaption)
            btnEN.ImageIndex = 0
            btnCZ.ImageIndex = 4
            Me.Text = " Uninstall " & appName & " " & defVer
            tbpWelcome.Text = "  Welcome  "
            tbpOptions.Text = "  Options  "
            tbpUninstall.Text = "  Uninstallation  "
            gbxLingua.Text = "Zvolte si jazyk"
            lNext = "Next"
            lFinish = "End"
            lInstall = "Uninstall"
            btnNext.Text = lNext
            btnBack.Text = "Back"
            lblLingua.Text = "Click  Next  to  continue"
            lblWelcomeHead.Text = "Welcome to the ObvoZo " & appName & " Setup program"
            lblWelcomeInfo.Text = "Setup will remove the software " & appName & " version " & defVer & " from:"
            lblWelcomeNote.Text = "Please exit all running instances of software " & appName & "  before you will continue uninstalling."
            If Admin Then
                lblWelcomeNext.Text = "Click on button NEXT to continue with the Setup."
            Else
                lblWelcomeNext.Text = "Sorry but you must have Admin Rights to uninstall this software."
                lblWelcomeStop.Text = "Run setup again as an Administrator (by rightclick menu)."
            End If
            gbxFolder.Text = "Databases"
            If appByte = 0 Then
                lblFolder.Text = NR & "Software " & appName & " does not contain database files." & NR & NR & "You may start to remove software by clicking on UNINSTALL."
            Else
                lblFolder.Text = "Software " & appName & " contains database files:" & NR & lDatabases & NR & "Select any options below and click on UNINSTALL the software."
            End If
            chkRemove.Text = "I want to remove database files"
            chkBackup.Text = "I want backup database files to this destination:"
            btnFolder.Text = "Browse..."
            lblFolderNeed.Text = "Space required: " & FormatNumber(appByte)
            lblFolderFree.Text = "Space available: " & FormatNumber(freeByte)
            fbdFolder.Description = "Select the folder to backup database files in:"
        End If
    End Sub
    Private Sub btnEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEN.Click
        changeLanguage(False)
    End Sub
    Private Sub btnCZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCZ.Click
        changeLanguage(True)
    End Sub
    Private Sub chkBackup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
        Dim sValue As Boolean = chkBackup.Checked
        btnFolder.Enabled = sValue
        txtFolder.Enabled = sValue
        lblFolderNeed.Enabled = sValue
        lblFolderFree.Enabled = sValue
    End Sub
    ''' <summary>
    ''' The chosen folder is created if missing. Free space is then read from the drive named by the
    ''' path's first character.
    ''' </summary>
    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        fbdFolder.SelectedPath = txtFolder.Text
        If fbdFolder.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = fbdFolder.SelectedPath
            Dim FInfo As New IO.DirectoryInfo(txtFolder.Text)
            FInfo.Create()
            freeByte = (New System.IO.DriveInfo(Strings.Left(txtFolder.Text, 1))).TotalFreeSpace
            lblFolderFree.Text = IIf(defLge, "Volné místo: ", "Space available: ") & FormatNumber(freeByte)
        End If
    End Sub
#Region "Uninstallation"
    Delegate Sub SetTextCallback(ByVal Text As String)
    Private Sub SetText(ByVal Text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        If Me.lblInstall.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {Text})
        Else
            Me.lblInstall.Text = Text
        End If
    End Sub
    Delegate Sub AddTextCallback(ByVal Text As String)
    Private Sub AddText(ByVal Text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        If Me.txtInstall.InvokeRequired Then
            Dim d As New AddTextCallback(AddressOf AddText)
            Me.Invoke(d, New Object() {Text})
        Else
            With Me.txtInstall
                ' Entries are separated by blank lines, and even the first one gets two leading
                ' line breaks. The caret then moves to the end so the newest entry scrolls into
                ' view.
                .Text = .Text & IIf(txtInstall.Text = "", "", NR) & NR & NR & Text
                .SelectionStart = Len(txtInstall.Text)
                .SelectionLength = 0
                .ScrollToCaret()
            End With
        End If
    End Sub
    Private Sub bgwUninstall_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUninstall.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Uninstall(worker, e)
    End Sub
    ''' <summary>
    ''' Raised on the UI thread, so the progress bar can be set directly.
    ''' </summary>
    Private Sub bgwUninstall_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwUninstall.ProgressChanged
        pgbInstall.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Resetting the block, re-enabling Next and setting Konec to 1 together end the blocked state
    ''' that began on page 3.
    ''' </summary>
    Private Sub bgwUninstall_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUninstall.RunWorkerCompleted
        ZJShareMem.ResetMemory()
        ' An error of the worker, which stopped the removal there, is shown instead.
        AddText(If(e.Error IsNot Nothing, e.Error.Message, IIf(defLge, "Software " & appName & " byl odstraněn z Vašeho počítače.", "Software " & appName & " was removed from your computer.")))
        SetText(IIf(defLge, "Klikněte na tlačítko KONEC.", "Click on button END."))
        btnNext.Enabled = True
        Konec = 1
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and reads the checkbox and folder choices made on page 2. All UI
    ''' output goes through SetText and AddText.
    ''' </summary>
    Private Sub Uninstall(ByVal worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        'Hlavni odinstalace
        Dim I As Integer
        Dim allFiles As Integer
        If chkBackup.Checked Then
            SetText(IIf(defLge, "Probíhá záloha databází...", "Databases are backuping..."))
            For Each currFile As mySourceFiles In sFiles
                ' Only database files that exist are copied, flat into the chosen folder under
                ' their name and extension.
                If currFile.Database = True And IsFile(currFile.Destination) Then FileCopy(currFile.Destination, txtFolder.Text & "\" & currFile.Name & "." & currFile.Extension)
            Next
            AddText(IIf(defLge, "Soubory " & lDatabases & " byly zálohovány do", "Files " & lDatabases & " were backuped to") & NR & NR & txtFolder.Text)
        End If
        'Vymazani souboru
        SetText(IIf(defLge, "Probíhá odstraňování souborů...", "Files are removing..."))
        Dim RemovedDir As New ArrayList
        Dim JobLeft As Boolean
        allFiles = UBound(sFiles) + 1
        For Each SrcFile As mySourceFiles In sFiles
            ' A file is removed only if it exists and does not sit directly in the system folder.
            ' Database files additionally need chkRemove; otherwise their path is reported so the
            ' user can find them.
            JobLeft = IsFile(SrcFile.Destination)
            If JobLeft Then JobLeft = (GetFolder(SrcFile.Destination) <> Environment.GetFolderPath(Environment.SpecialFolder.System))
            If JobLeft = True And SrcFile.Database = True Then
                JobLeft = chkRemove.Checked
                If JobLeft = False Then AddText(IIf(defLge, "Umístění databázového souboru aplikace", "Path to database file of this program") & NR & NR & SrcFile.Destination)
            End If
            If JobLeft Then
                KillFile(SrcFile.Destination)
                ' Each distinct parent folder is collected once for the folder cleanup after the
                ' files.
                If RemovedDir.Contains(GetFolder(SrcFile.Destination)) = False Then RemovedDir.Add(GetFolder(SrcFile.Destination))
            End If
            I = I + 1
            ' Progress counts every entry, removed or not: 3 of 8 gives 37.5, which rounds to 38.
            worker.ReportProgress((I / allFiles) * 100)
        Next
        AddToUninstall()
        'odstraneni slozek
        Dim SortDirs As New mySortDirs
        ' Longest paths first, so subfolders are tried before their parents. KillDir removes only
        ' empty folders, and a parent emptied by its children then goes too.
        RemovedDir.Sort(SortDirs)
        ' The company folder is added after sorting, so it is tried last: C:\Apps\Co\Prog with
        ' sCompany "Co" adds C:\Apps\Co.
        If defDir.Contains(sCompany) Then RemovedDir.Add(defDir.Substring(0, defDir.IndexOf(sCompany) + sCompany.Length))
        For Each LocalDir As String In RemovedDir
            KillDir(LocalDir)
        Next
        'Odebrani zastupcu
        SetText(IIf(defLge, "Probíhá odstraňování zástupců...", "Shortcuts are removing..."))
        ' Start-menu folder for the program's shortcuts, inside the company folder.
        Dim shortDir As String = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\" & sCompany & "\" & appName
        Dim shortDesk As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim shortName As String
        If IsFolder(shortDir) Then
            For I = 0 To UBound(sFiles)
                If LCase(sFiles(I).Extension) = "exe" Then
                    ' Index 0 maps to the appName shortcut, the uninstaller's index to the Czech or
                    ' English uninstall shortcut (whichever exists), and other executables to their
                    ' own name.
                    Select Case I
                        Case 0 : shortName = appName
                        Case Array.FindIndex(sFiles, Function(f) f.Name = "Uninstall") : shortName = "Odebrat " & appName : If IsFile(shortDir & "\" & shortName & ".lnk") = False Then shortName = "Uninstall " & appName
                        Case Else : shortName = sFiles(I).Name
                    End Select
                    KillFile(shortDir & "\" & shortName & ".lnk")
                End If
            Next
            ' Removes the uninstall shortcut in the current language as well; a missing file
            ' counts as removed.
            KillFile(shortDir & "\" & IIf(defLge, "Odebrat ", "Uninstall ") & appName & ".lnk")
            KillDir(shortDir)
            ' The company folder in the Start menu is removed only if the program folder removal
            ' left it empty.
            If shortDir.Contains(sCompany) Then
                shortDir = shortDir.Substring(0, shortDir.IndexOf(sCompany) + sCompany.Length)
                KillDir(shortDir)
            End If
        End If
        KillFile(shortDesk & "\" & appName & ".lnk")
        ' vycisténí registru
        SetText(IIf(defLge, "Probíhá čištění registru...", "Register is cleaning..."))
        ' Removes the uninstall entry at regPath, then handles each extension listed, separated by
        ' semicolons, in RegExtensions for appSafeName.
        clsNGSRegistry.DeleteRegKey(4, regPath, True)
        Dim regArray As String()
        regArray = Split(RegExtensions, ";")
        Dim Extension As String
        For Each Extension In regArray
            clsNGSRegistry.UnregFileType(Extension, appSafeName)
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Sorts paths by length, longest first; paths of equal length compare equal, so their order is
    ''' not fixed.
    ''' </summary>
    Private Class mySortDirs
        Implements System.Collections.IComparer
        Private Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim LenA As Integer = Len(x)
            Dim LenB As Integer = Len(y)
            Return LenB.CompareTo(LenA)
        End Function
    End Class
End Class
