Imports System.IO
Imports Xunit
Imports GarreRen

''' <summary>
''' SeltaVik's jobs, run as its user would: the start, the menu window, each tab of the options,
''' the synchronization window, the tray menu's commands and the alarm's sound.
''' </summary>
Public Class SeltaVikTests

    ''' <summary>
    ''' Builds a menu dataset through the callback and saves it in folder as the user's menu file.
    ''' The file name is User in upper case plus progs.sxml, the same name the export later writes
    ''' to the desktop.
    ''' </summary>
    Private Shared Sub WriteMenu(ByVal folder As String, ByVal fill As Action(Of setProgs))
        Dim menu As New setProgs
        fill(menu)
        menu.WriteXml(Path.Combine(folder, UCase(User) & "progs.sxml"))
    End Sub

    ''' <summary>
    ''' Each theme appears as a ListView on frmMain whose first column header carries the theme's
    ''' name, which the tests use to pick a column.
    ''' </summary>
    Private Shared Function Columns() As List(Of ListView)
        Return frmMain.Controls.OfType(Of ListView).ToList
    End Function

    <Fact>
    Public Sub Start_LoadsTheMenuCleansTempOnceAndAutosynchronizes()
        Dim ftpRoot As String = NewFolder("ftp")
        Directory.CreateDirectory(Path.Combine(ftpRoot, "sync"))
        ' TMPDIR is pointed at this folder so the copied ClearTemp empties it instead of the real
        ' temp folder; the old value is kept for the Finally block.
        Dim temp As String = Path.Combine(NewFolder("tmp"), "Temp")
        Directory.CreateDirectory(temp)
        File.WriteAllText(Path.Combine(temp, "junk.txt"), "junk")
        Dim oldTemp As String = Environment.GetEnvironmentVariable("TMPDIR")
        Using ftp As LocalServer = FtpServer(ftpRoot)
            Try
                Environment.SetEnvironmentVariable("TMPDIR", temp)
                Dim folder As String = Install(Sub(f)
                                                   ' Copying the test's ClearTemp assembly into the
                                                   ' install folder gives the start a ClearTemp.exe to
                                                   ' launch.
                                                   File.Copy(GetType(ClearTemp.Module1).Assembly.Location, Path.Combine(f, "ClearTemp.exe"))
                                                   File.WriteAllText(Path.Combine(f, "notes.txt"), "notes")
                                                   WriteOptions(f, Sub(row)
                                                                       ' cleantemp asks for a cleaning on start, and the
                                                                       ' option is expected to be switched off again
                                                                       ' afterwards.
                                                                       row.cleantemp = True
                                                                       row.bulbs = 2
                                                                       UseFtp(row, ftp.Port, "sync")
                                                                   End Sub)
                                                   WriteMenu(f, Sub(menu)
                                                                    Dim theme = menu.tableTheme.AddtableThemeRow("Tools", "favourites", True, False, -1296)
                                                                    menu.tableProgs.AddtableProgsRow("Editor", "/usr/bin/editor", False, False, "", theme)
                                                                    ' This synch row is expected to be uploaded at start
                                                                    ' without any click, which the last asserts wait
                                                                    ' for.
                                                                    menu.tableSynch.AddtableSynchRow(Path.Combine(f, "notes.txt"), True)
                                                                End Sub)
                                               End Sub)
                ' The program starts in the tray with its window hidden; with bulbs at 2 the third
                ' icon stays hidden, whereas the options test's 3 shows it.
                Assert.True(frmMain.SysTray.Visible And frmMain.SysTray2.Visible And Not frmMain.SysTray3.Visible)
                Assert.False(frmMain.Visible)
                Assert.Equal("Tools", Columns.Single.Columns(0).Text)
                Assert.Equal("Editor", Columns.Single.Items.Cast(Of ListViewItem).Single.Text)
                ' ClearTemp runs as its own process, so the test polls until the junk file is
                ' gone.
                Assert.True(WaitFor(Function() Not File.Exists(Path.Combine(temp, "junk.txt"))), "ClearTemp ran")
                Dim saved As New setOptions
                saved.ReadXml(Path.Combine(folder, "options.xml"))
                ' Reading options.xml back shows cleantemp cleared, which keeps the cleaning to a
                ' single start.
                Assert.False(saved.tabOptions.FindByuser(User).cleantemp)
                Assert.True(WaitFor(Function() File.Exists(Path.Combine(ftpRoot, "sync", "notes.txt.szjs"))), "autosynchronized")
                ' No encryption key is set here, so the remote .szjs copy holds the file's text
                ' unchanged.
                Assert.Equal("notes", File.ReadAllText(Path.Combine(ftpRoot, "sync", "notes.txt.szjs")))
            Finally
                ' Restoring TMPDIR and calling Finish in Finally keeps a failed assert from
                ' leaking state into the next test.
                Environment.SetEnvironmentVariable("TMPDIR", oldTemp)
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MenuWindow_LaunchesAnItemInItsResolution()
        Dim marker As String = Path.Combine(NewFolder("run"), "launched")
        Dim script As String = Path.Combine(NewFolder("bin"), "tool.sh")
        ' The script only creates the marker file, so the marker appearing proves the item was
        ' launched; chmod makes it executable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Try
            Install(Sub(f) WriteMenu(f, Sub(menu)
                                            Dim theme = menu.tableTheme.AddtableThemeRow("Work", "favourites", True, False, -1296)
                                            ' Tool carries the mode 800x600x75, which the display
                                            ' must be in once it has run.
                                            menu.tableProgs.AddtableProgsRow("Tool", script, False, True, "800x600x75", theme)
                                            ' Secret and the Hidden theme must not show: the
                                            ' column lists only Tool and Hidden's column is
                                            ' invisible.
                                            menu.tableProgs.AddtableProgsRow("Secret", "/bin/true", True, False, "", theme)
                                            menu.tableTheme.AddtableThemeRow("Hidden", "favourites", True, True, -1296)
                                        End Sub))
            frmMain.ShowProgs(10, 10)
            Assert.True(frmMain.Visible)
            Dim work As ListView = Columns.First(Function(c) c.Columns(0).Text = "Work")
            Assert.False(Columns.First(Function(c) c.Columns(0).Text = "Hidden").Visible)
            Assert.Equal({"Tool"}, work.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            work.Items(0).Selected = True
            ' OnItemActivate is raised on the selected item as a user's activation would raise it.
            Raise(work, "OnItemActivate", EventArgs.Empty)
            Assert.True(WaitFor(Function() File.Exists(marker)), "launched")
            Dim screen As New clsScreenRes
            ' After the launch both size and rate read back as the item's 800x600 at 75, and the
            ' menu window has closed.
            Assert.Equal("800x600", screen.CurrentResolution)
            Assert.Equal("75", screen.CurrentRefreshRate)
            Assert.False(frmMain.Visible)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsStartup_ApplyWritesOptionsAndTheRunValue()
        Try
            Dim folder As String = Install()
            ' The dialog's controls are set directly and cmdSave clicked, the same path a user's
            ' edits take.
            frmOptions.Show()
            frmOptions.chkStart.Checked = True
            frmOptions.nudBulb.Value = 3
            ' Unchecking the first entry of the tray-menu list is expected to hide smiAlarmClock.
            frmOptions.lvwMenu.Items(0).Checked = False
            frmOptions.cmdSave.PerformClick()
            Dim saved As New setOptions
            saved.ReadXml(Path.Combine(folder, "options.xml"))
            Assert.True(saved.tabOptions.FindByuser(User).autostart)
            Assert.Equal(3, saved.tabOptions.FindByuser(User).bulbs)
            ' Autostart writes a value named SeltaVik under RegPath in hive 2 holding the full
            ' path of SeltaVik.exe in appCesta.
            Assert.Equal(appCesta & "SeltaVik.exe", GarreRen.clsNGSRegistry.QueryRegValue(2, RegPath, "SeltaVik"))
            Assert.True(frmMain.SysTray3.Visible)
            Assert.False(frmMain.smiAlarmClock.Visible)
            frmOptions.Show()
            frmOptions.chkStart.Checked = False
            frmOptions.cmdSave.PerformClick()
            ' Unchecking autostart deletes the value again, and a missing value reads back as the
            ' empty string.
            Assert.Equal("", GarreRen.clsNGSRegistry.QueryRegValue(2, RegPath, "SeltaVik"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsEmail_StoresThePasswordEncryptedAndSendsWithAnAttachment()
        ' A Python aiosmtpd server on port 25 receives the mail; the asserts search smtp.Output
        ' for the sent headers and text.
        Using smtp As New LocalServer("-m aiosmtpd -n -l 127.0.0.1:25", 25)
            Try
                Dim folder As String = Install()
                frmOptions.Show()
                frmOptions.txtHost.Text = "127.0.0.1"
                frmOptions.txtPassword.Text = "pa55"
                frmOptions.cmdSave.PerformClick()
                ' The stored password differs from the typed one yet decrypts back to it, so
                ' options.xml does not keep it as typed.
                Assert.NotEqual("pa55", drOpt.password)
                Assert.Equal("pa55", New StringEncryption("").Decrypt(drOpt.password))
                Dim report As String = Path.Combine(folder, "report.txt")
                File.WriteAllText(report, "all well")
                Dim withdrawn As New clsOldMail With {.Sender = "me@example.com", .Recipient = "boss@example.com", .Subject = "Nothing attached", .Attachment = report, .ServerSmtp = "127.0.0.1"}
                ' The attachment is cleared after being set, so the sent message must carry the
                ' subject but no mention of report.txt.
                withdrawn.Attachment = ""
                Assert.Equal("OK", withdrawn.Send)
                Assert.True(WaitFor(Function() smtp.Output.Contains("Nothing attached")), smtp.Output)
                Assert.DoesNotContain("report.txt", smtp.Output)
                ' SendEMail is expected to use the attachment's file name as the subject and to
                ' carry the third argument in the message, so both texts are searched.
                SendEMail("", "boss@example.com", "Hello boss", report)
                Assert.True(WaitFor(Function() smtp.Output.Contains("Hello boss")), smtp.Output)
                Assert.Contains("boss@example.com", smtp.Output)
                Assert.Contains("Subject: report.txt", smtp.Output)
                ' Replace turns an unquoted filename parameter into the quoted form so either MIME
                ' spelling passes.
                Assert.Contains("filename=""report.txt""", smtp.Output.Replace("filename=report.txt", "filename=""report.txt"""))
            Finally
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OptionsHotkey_RegistersANewKeyAndMarksOneTakenElsewhere()
        ' The test registers its own hotkey on this handle and unregisters it in Finally.
        Dim taken As New IntPtr(4242)
        Try
            Install()
            frmOptions.Show()
            ' Raising OnKeyDown on lstStartKey acts as pressing Ctrl+Alt+K in the key box; the
            ' label then shows the combination's text.
            Raise(frmOptions.lstStartKey, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.K))
            Assert.Equal(KeyDataToString(Keys.Control Or Keys.Alt Or Keys.K), frmOptions.lblStartKey.Text)
            frmOptions.cmdSave.PerformClick()
            ' The saved startkey is the Keys value as an Integer, modifiers included.
            Assert.Equal(CInt(Keys.Control Or Keys.Alt Or Keys.K), drOpt.startkey)
            Assert.False(frmOptions.Visible)
            ' RegisterHotKey fails for a combination that is already registered, so False shows
            ' the program now holds Ctrl+Alt+K. The mask 2 Or 1 is Control with Alt.
            Assert.False(NativeMethods.RegisterHotKey(taken, 1, 2 Or 1, Keys.K), "the new key is held")
            ' The test then takes Alt+Shift+J, mask 1 Or 4, itself, so choosing that combination
            ' in the dialog must fail on save.
            Assert.True(NativeMethods.RegisterHotKey(taken, 2, 1 Or 4, Keys.J))
            frmOptions.Show()
            Raise(frmOptions.lstStartKey, "OnKeyDown", New KeyEventArgs(Keys.Alt Or Keys.Shift Or Keys.J))
            frmOptions.cmdSave.PerformClick()
            ' A key that cannot be registered turns the label red and keeps the dialog open.
            Assert.Equal(Color.Red, frmOptions.lblStartKey.ForeColor)
            Assert.True(frmOptions.Visible)
        Finally
            NativeMethods.UnregisterHotKey(taken, 2)
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsImport_AddsEachColumnExportsAndSetsTheActivation()
        Dim home As String = Environment.GetEnvironmentVariable("HOME")
        Dim desktop As String = My.Computer.FileSystem.SpecialDirectories.Desktop
        Dim quick As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Microsoft/Internet Explorer/Quick Launch"
        ' A desktop file and a Quick Launch shortcut give the Desktop and Quicklaunch imports
        ' something to find; both folders are created in case they are absent.
        Directory.CreateDirectory(desktop)
        Directory.CreateDirectory(quick)
        File.WriteAllText(Path.Combine(desktop, "Notes.sh"), "")
        File.WriteAllText(Path.Combine(quick, "Browser.lnk"), "")
        ' The other user's menu holds one Games theme with Chess, the expected result of importing
        ' a menu file.
        Dim other As String = Path.Combine(NewFolder("other"), "OTHERprogs.sxml")
        Dim menu As New setProgs
        menu.tableProgs.AddtableProgsRow("Chess", "/usr/games/chess", False, False, "", menu.tableTheme.AddtableThemeRow("Games", "gamepad", True, False, -1296))
        menu.WriteXml(other)
        ' A GUID-named uninstall entry whose DisplayIcon names viewer.exe, with quotes and an icon
        ' index, should import as viewer; the Finally block deletes it.
        Dim key As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Viewer" & Guid.NewGuid.ToString("N")
        Try
            Dim folder As String = Install(Sub(f)
                                               ' SeltaVik.ini lists programs under [Program], and
                                               ' their paths should import as the bare names editor
                                               ' and sh.
                                               File.WriteAllText(Path.Combine(f, "SeltaVik.ini"), "[Program]" & vbLf & "Editor=/usr/bin/editor" & vbLf & "Shell=/bin/sh" & vbLf)
                                               File.WriteAllText(Path.Combine(f, "viewer.exe"), "")
                                               GarreRen.clsNGSRegistry.CreateValue(4, key, "DisplayIcon", """" & Path.Combine(f, "viewer.exe") & """,0")
                                               ' The button bar declares two buttons, which should
                                               ' become ls and cat in the Wincmd column.
                                               File.WriteAllText(Path.Combine(f, "Default.bar"), "[Buttonbar]" & vbLf & "Buttoncount=2" & vbLf & "button1=/bin/ls" & vbLf & "button2=/bin/cat" & vbLf)
                                               WriteMenu(f, Sub(m) m.tableTheme.AddtableThemeRow("Mine", "favourites", True, False, -1296))
                                           End Sub)
            frmOptions.Show()
            frmOptions.tabcon.SelectedTab = frmOptions.tbpImport
            For Each n As String In {"1", "2", "3", "4", "5", "6"}
                ' Sources are picked by their numbered text, which starts with a space, the number
                ' and a dot.
                frmOptions.cboImport.SelectedIndex = frmOptions.cboImport.Items.Cast(Of String).ToList.FindIndex(Function(t) t.StartsWith(" " & n & "."))
                ' Source 6 is answered with the button bar file and every other source with the
                ' other user's menu.
                Using answers As New DialogAnswers("Open|" & If(n = "6", Path.Combine(folder, "Default.bar"), other))
                    frmOptions.btnImport.PerformClick()
                End Using
            Next
            ' Once the chosen source has been imported, Import stays disabled until another is
            ' picked.
            Assert.False(frmOptions.btnImport.Enabled, "Import waits for another source")
            Dim items = Function(theme As String) Columns.Single(Function(c) c.Columns(0).Text = theme).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
            Assert.Equal({"editor", "sh"}, items("SeltaVik"))
            ' Contains is used because the desktop may already hold other items.
            Assert.Contains("Notes", items("Desktop"))
            Assert.Equal({"Browser"}, items("Quicklaunch"))
            Assert.Equal({"viewer"}, items("Instaled"))
            Assert.Equal({"ls", "cat"}, items("Wincmd"))
            Assert.Equal({"Chess"}, items("Games"))
            Using answers As New DialogAnswers("OK")
                frmOptions.btnExport.PerformClick()
            End Using
            ' Export writes the user's menu file onto the desktop, and the Finally block removes
            ' it.
            Assert.True(File.Exists(Path.Combine(desktop, UCase(User) & "progs.sxml")))
            ' Activation entry 2 is expected to give every column TwoClick activation after
            ' saving.
            frmOptions.cbxActivation.SelectedIndex = 2
            frmOptions.cmdSave.PerformClick()
            Assert.All(Columns, Sub(c) Assert.Equal(ItemActivation.TwoClick, c.Activation))
        Finally
            GarreRen.clsNGSRegistry.DeleteRegKey(4, key)
            File.Delete(Path.Combine(desktop, UCase(User) & "progs.sxml"))
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsFtp_TestsTheConnectionAndStoresTheSettingsEncrypted()
        Dim ftpRoot As String = NewFolder("ftp")
        Directory.CreateDirectory(Path.Combine(ftpRoot, "data"))
        Using ftp As LocalServer = FtpServer(ftpRoot, 21)
            Try
                Install()
                frmOptions.Show()
                frmOptions.tabcon.SelectedTab = frmOptions.tbpFTP
                frmOptions.txtFTP.Text = "127.0.0.1"
                frmOptions.txtUser.Text = "tester"
                frmOptions.mtbPass.Text = "secret"
                frmOptions.nudFTPport.Value = 21
                ' A folder that does not exist on the server makes the test fail with a message
                ' naming it.
                frmOptions.txtFTPpath.Text = "127.0.0.1\nothere"
                Using answers As New DialogAnswers("OK")
                    frmOptions.btnTest.PerformClick()
                    Assert.Contains("nothere", answers.Texts.Single)
                End Using
                frmOptions.txtFTPpath.Text = "127.0.0.1/data"
                ' With the path corrected and an encryption key set, the test connects and reports
                ' success.
                frmOptions.mtbEncrypt.Text = "key"
                Using answers As New DialogAnswers("OK")
                    frmOptions.btnTest.PerformClick()
                    Assert.Contains("successful", answers.Texts.Single)
                End Using
                frmOptions.cmdSave.PerformClick()
                Dim enc As New StringEncryption("")
                ' On save the FTP path stays readable, while the password and encryption key are
                ' stored encrypted and decrypt back to what was typed.
                Assert.Equal("127.0.0.1/data", drOpt.ftpPath)
                Assert.NotEqual("secret", drOpt.ftpPass)
                Assert.Equal("secret", enc.Decrypt(drOpt.ftpPass))
                Assert.Equal("key", enc.Decrypt(drOpt.ftpEncrypt))
            Finally
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OptionsScreen_AddsRemovesChangesAndFillsTheTrayMenu()
        Try
            Install()
            frmOptions.Show()
            frmOptions.tabcon.SelectedTab = frmOptions.tbpScreen
            ' These four sizes are the modes the display is expected to offer, in this order.
            Assert.Equal({"800x600", "1024x768", "1280x1024", "1920x1080"}, frmOptions.cboResolution.Items.Cast(Of String))
            For Each mode As String In {"1280x1024x75", "800x600x60"}
                ' Each mode is split at its last x: for 1280x1024x75 that is index 9, giving
                ' 1280x1024 and 75.
                frmOptions.cboResolution.SelectedItem = mode.Substring(0, mode.LastIndexOf("x"c))
                frmOptions.cboRefresh.SelectedItem = mode.Substring(mode.LastIndexOf("x"c) + 1)
                frmOptions.btnAdd.PerformClick()
            Next
            ' Adding modes is expected to check the fifth tray-menu entry.
            Assert.True(frmOptions.lvwMenu.Items(4).Checked)
            frmOptions.lvwResolut.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "800x600x60").Selected = True
            ' Removing 800x600x60 leaves only 1280x1024x75, which Change then applies after the
            ' Yes answer.
            frmOptions.btnRemove.PerformClick()
            frmOptions.lvwResolut.Items(0).Selected = True
            Using answers As New DialogAnswers("Yes")
                frmOptions.btnChange.PerformClick()
            End Using
            Assert.Equal("1280x1024", New clsScreenRes().CurrentResolution)
            frmOptions.cmdSave.PerformClick()
            frmOptions.Show()
            ' After saving, reopening and saving again, drOpt.resolution is on and the tray's
            ' screen submenu lists only the one saved mode.
            frmOptions.cmdSave.PerformClick()
            Assert.True(drOpt.resolution)
            Assert.Equal({"1280x1024x75"}, frmMain.smiScreen.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsLogs_MergesTheStartLogIntoLogsXml()
        Try
            ' The start log has three lines, one with a day its month does not have. Opening
            ' Options reports that line in a message and merges the other two.
            Dim folder As String = Install(Sub(f) File.WriteAllText(Path.Combine(f, "StartEnd34.log"), "Start  15.12.2026_08:00:00-xp" & vbCrLf & "Start  31.02.2026_09:00:00-xp" & vbCrLf & "End   15.12.2026_17:30:00-xp" & vbCrLf))
            Using answers As New DialogAnswers("OK")
                frmOptions.Show()
                Assert.Contains("31.02.2026", answers.Texts.Single)
            End Using
            Assert.Equal(2, frmOptions.lvwLogs.Items.Count)
            Assert.StartsWith("Start ", frmOptions.lvwLogs.Items(0).Text)
            ' The log file is deleted once merged, and logs.xml keys each entry by its time, with
            ' stav holding its first word.
            Assert.False(File.Exists(Path.Combine(folder, "StartEnd34.log")))
            Dim logs As New setLogs
            logs.ReadXml(Path.Combine(folder, "logs.xml"))
            Assert.Equal("End", logs.tabLogs.FindBydatum(New Date(2026, 12, 15, 17, 30, 0)).stav)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsAbout_ShowsVersionLicenceAndInstallsANewVersion()
        Dim web As String = NewFolder("web")
        File.WriteAllText(Path.Combine(web, "SeltaVik.ver"), "341")
        Directory.CreateDirectory(Path.Combine(web, "programs"))
        ' The installer served is the ClearTemp assembly, so running it empties TMPDIR, which the
        ' end of the test checks.
        File.Copy(GetType(ClearTemp.Module1).Assembly.Location, Path.Combine(web, "programs", "InstSeltaVik.exe"))
        Dim oldPage As String = WebPage
        Dim oldTemp As String = Environment.GetEnvironmentVariable("TMPDIR")
        Dim port As Integer = FreePort()
        ' Python's http.server serves the web folder on a free loopback port, and WebPage points
        ' at it for the test.
        Using http As New LocalServer("-m http.server " & port & " --bind 127.0.0.1 --directory " & web, port)
            Try
                WebPage = "127.0.0.1:" & port
                Dim folder As String = Install()
                frmOptions.Show()
                ' The server's version file holds a higher number than the running version shown
                ' here, so an update is offered.
                Assert.Contains("SeltaVik  Version 3.4.0", frmOptions.lblApp.Text)
                Using answers As New DialogAnswers("Close")
                    Raise(frmOptions.lblLic, "OnClick", EventArgs.Empty)
                    Assert.Contains("freeware", answers.Texts.Single)
                End Using
                ' lblUpdate's Tag steps through download and install as it is clicked. The first
                ' click reads the version file and offers the newer version. The second downloads
                ' the installer into the install folder, matched by size.
                Raise(frmOptions.lblUpdate, "OnClick", EventArgs.Empty)
                Assert.True(WaitFor(Function() frmOptions.lblUpdate.Tag.ToString = "download"), frmOptions.lblUpdate.Text)
                Assert.Contains("3.4.1", frmOptions.lblUpdate.Text)
                Raise(frmOptions.lblUpdate, "OnClick", EventArgs.Empty)
                Assert.True(WaitFor(Function() frmOptions.lblUpdate.Tag.ToString = "install"), frmOptions.lblUpdate.Text)
                Assert.Equal(New FileInfo(Path.Combine(web, "programs", "InstSeltaVik.exe")).Length, New FileInfo(Path.Combine(folder, "InstSeltaVik.exe")).Length)
                Dim temp As String = Path.Combine(NewFolder("t"), "Temp")
                Directory.CreateDirectory(temp)
                File.WriteAllText(Path.Combine(temp, "junk.txt"), "junk")
                Environment.SetEnvironmentVariable("TMPDIR", temp)
                ' frmOptions is a default instance that would be created afresh once disposed, so
                ' the form is held in a variable to check IsDisposed.
                Dim options As GarreRen.frmOptions = frmOptions
                ' The third click closes Options and runs the downloaded installer, which empties
                ' the new temp folder.
                Raise(options.lblUpdate, "OnClick", EventArgs.Empty)
                Assert.True(options.IsDisposed)
                Assert.True(WaitFor(Function() Not File.Exists(Path.Combine(temp, "junk.txt"))), "the new version's installer ran")
            Finally
                WebPage = oldPage
                Environment.SetEnvironmentVariable("TMPDIR", oldTemp)
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SynchronizationWindow_UploadsDownloadsSynchronizesAndRemoves()
        Dim ftpRoot As String = NewFolder("ftp")
        Directory.CreateDirectory(Path.Combine(ftpRoot, "sync"))
        Using ftp As LocalServer = FtpServer(ftpRoot)
            Try
                ' This time an encryption key is set for the uploads.
                Dim folder As String = Install(Sub(f) WriteOptions(f, Sub(row) UseFtp(row, ftp.Port, "sync", "k3y")))
                Dim doc As String = Path.Combine(folder, "doc.txt")
                File.WriteAllText(doc, "version 1")
                frmSynch.Show()
                ' The Open answer adds doc.txt to the synchronization list through the file
                ' dialog.
                Using answers As New DialogAnswers("Open|" & doc)
                    frmSynch.smiAdd.PerformClick()
                End Using
                Dim item As ListViewItem = frmSynch.lvwSynch.Items.Cast(Of ListViewItem).Single
                item.Selected = True
                ' smiOn and smiOff set and clear _auto on the list's single synch row.
                frmSynch.smiOn.PerformClick()
                Assert.True(setProg.tableSynch.Cast(Of setProgs.tableSynchRow).Single._auto)
                frmSynch.smiOff.PerformClick()
                Assert.False(setProg.tableSynch.Cast(Of setProgs.tableSynchRow).Single._auto)
                frmSynch.tsbConnect.PerformClick()
                ' With no copy on the server yet, connecting marks the local file newer, checks it
                ' and enables Upload.
                Assert.Equal("newer", item.Text)
                Assert.True(item.Checked And frmSynch.tsbUpload.Enabled)
                frmSynch.tsbUpload.PerformClick()
                Dim remote As String = Path.Combine(ftpRoot, "sync", "doc.txt.szjs")
                Assert.True(File.Exists(remote))
                ' The remote copy does not hold the plain text, so the key has changed the
                ' uploaded bytes.
                Assert.NotEqual("version 1", File.ReadAllText(remote))
                Assert.Equal("synchronized", item.Text)
                Dim moved As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "moved" & Guid.NewGuid.ToString("N"))
                Directory.CreateDirectory(moved)
                ' Rename moves the entry's path into the moved folder; the tooltip is compared
                ' after turning backslashes into slashes.
                Using answers As New DialogAnswers("OK|>" & Path.GetFileName(moved))
                    frmSynch.smiRename.PerformClick()
                End Using
                Assert.Equal(Path.Combine(moved, "doc.txt"), item.ToolTipText.Replace("\", "/"))
                ' At the new path the entry is older than the server copy. Download then restores
                ' the uploaded text, so the round trip through the key gives back the original.
                frmSynch.tsbConnect.PerformClick()
                Assert.Equal("older", item.Text)
                frmSynch.tsbDownload.PerformClick()
                Assert.Equal("version 1", File.ReadAllText(item.ToolTipText))
                frmSynch.tsbSynch.PerformClick()
                Assert.Equal("synchronized", item.Text)
                ' Removing the entry deletes its server copy too, and after reconnecting the list
                ' is empty.
                frmSynch.smiRemove.PerformClick()
                frmSynch.tsbConnect.PerformClick()
                Assert.False(File.Exists(remote))
                Assert.Empty(frmSynch.lvwSynch.Items)
            Finally
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SynchronizationWindow_DownloadsAPlainFileAsSynchronized()
        Dim ftpRoot As String = NewFolder("ftp")
        Directory.CreateDirectory(Path.Combine(ftpRoot, "sync"))
        File.WriteAllText(Path.Combine(ftpRoot, "sync", "plain.txt.szjs"), "server copy")
        ' The server copy is newer than the local file, so the entry starts as older.
        File.SetLastWriteTime(Path.Combine(ftpRoot, "sync", "plain.txt.szjs"), New Date(2025, 6, 1, 10, 0, 0))
        Using ftp As LocalServer = FtpServer(ftpRoot)
            Try
                ' plain is set inside the Install callback so it names the file in the install
                ' folder.
                Dim plain As String = ""
                Install(Sub(f)
                            plain = Path.Combine(f, "plain.txt")
                            File.WriteAllText(plain, "local copy")
                            File.SetLastWriteTime(plain, New Date(2020, 1, 1))
                            WriteOptions(f, Sub(row) UseFtp(row, ftp.Port, "sync"))
                            WriteMenu(f, Sub(menu) menu.tableSynch.AddtableSynchRow(plain, False))
                        End Sub)
                frmSynch.Show()
                frmSynch.tsbConnect.PerformClick()
                Dim item As ListViewItem = frmSynch.lvwSynch.Items.Cast(Of ListViewItem).Single
                Assert.Equal("older", item.Text)
                frmSynch.tsbDownload.PerformClick()
                ' Without a key the download writes the server text unchanged, and on reconnecting
                ' the two copies count as synchronized.
                Assert.Equal("server copy", File.ReadAllText(plain))
                frmSynch.tsbConnect.PerformClick()
                Assert.Equal("synchronized", item.Text)
            Finally
                Finish()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TrayCommands_EndAProgramShutDownInEachModeAndExit()
        Dim log As String = Path.Combine(NewFolder("sd"), "Shutdown.log")
        ' Each shutdown call is expected to append its arguments as one line to the file named by
        ' SHUTDOWN_LOG.
        Environment.SetEnvironmentVariable("SHUTDOWN_LOG", log)
        Try
            Dim folder As String = Install()
            Dim sleeper As Process = Process.Start("sleep", "60")
            ' EndProgram gets a frmProcess carrying only the sleep process's id and must end it
            ' within five seconds.
            frmMain.EndProgram(New frmProcess With {.ProcessID = sleeper.Id})
            Assert.True(sleeper.WaitForExit(5000))
            Dim calls As Integer
            ' The first mode 0 starts a shutdown, logged with -s -c, and renames the item Abort
            ' shutdown. The second aborts it with -a. Modes 2, 3 and 4 then log -h, -r and -l.
            For Each mode As Integer In {0, 0, 2, 3, 4}
                drOpt.shutdown = mode
                frmMain.smiShutdownSystem.PerformClick()
                calls += 1
                If calls < 3 Then Assert.Equal(If(calls = 1, "Abort shutdown", "Shutdown system"), frmMain.smiShutdownSystem.Text)
                ' Waiting until the log holds calls lines keeps each click's output apart from the
                ' next.
                Assert.True(WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = calls))
            Next
            Dim lines() As String = File.ReadAllLines(log)
            Assert.StartsWith("-s -c ", lines(0))
            Assert.Equal({"-a", "-h", "-r", "-l"}, lines.Skip(1))
            ' frmMain is a default instance, so it is held in a variable; Exit disposes it and
            ' writes options.xml.
            Dim main As GarreRen.frmMain = frmMain
            main.smiExit.PerformClick()
            Assert.True(main.IsDisposed)
            Assert.True(File.Exists(Path.Combine(folder, "options.xml")))
            ' AtomIds past the first are expected to be zero once the program has exited.
            Assert.Equal({0, 0, 0}, AtomIds.Skip(1))
        Finally
            Environment.SetEnvironmentVariable("SHUTDOWN_LOG", Nothing)
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SoundPlayer_PlaysPausesResumesAndStopsAWav()
        ' writeWav builds a PCM WAV: a 16-byte fmt chunk for mono, 8000 samples a second at 8
        ' bits, so 8000 bytes a second and one byte per block. Size silent bytes follow it.
        Dim writeWav = Function(name As String, size As Integer) As String
                           Dim wavPath As String = Path.Combine(NewFolder("snd"), name)
                           Using w As New BinaryWriter(File.Create(wavPath))
                               w.Write("RIFF".ToCharArray) : w.Write(36 + size) : w.Write("WAVEfmt ".ToCharArray)
                               w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
                               w.Write("data".ToCharArray) : w.Write(size) : w.Write(New Byte(size - 1) {})
                           End Using
                           Return wavPath
                       End Function
        Dim wav As String = writeWav("alarm.wav", 16000)
        Dim player As New SoundPlayer
        Assert.True(player.SoundCardInstalled)
        player.FilePath = wav
        ' 16000 data bytes at 8000 bytes a second last 2 seconds, reported as 2000 milliseconds.
        Assert.Equal(2000, player.SoundLength)
        player.SPlay()
        Assert.Equal("playing", player.SoundStatus)
        Threading.Thread.Sleep(100)
        player.SPause()
        Assert.Equal("paused", player.SoundStatus)
        ' Paused after about 100 ms, the position must fall within a loose window of 50 to 1000
        ' ms.
        Assert.InRange(player.SoundPosition, 50, 1000)
        player.SResume()
        Assert.Equal("playing", player.SoundStatus)
        player.SStop()
        Assert.Equal("stopped", player.SoundStatus)
        player.FilePath = writeWav("bell.wav", 8000)
        ' 8000 bytes give 1000 ms by the same rule, and an empty path then leaves no status.
        Assert.Equal(1000, player.SoundLength)
        player.FilePath = ""
        Assert.Equal("", player.SoundStatus)
    End Sub

End Class
