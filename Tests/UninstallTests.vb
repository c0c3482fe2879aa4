Imports System.IO
Imports System.IO.MemoryMappedFiles
Imports Xunit
Imports Wizard = OdebratorSpace.frmMain
Imports Registry = OdebratorSpace.clsNGSRegistry

''' <summary>
''' The uninstaller's jobs, on a SeltaVik installed in a scratch folder and registered as its
''' installer does.
''' </summary>
Public Class UninstallTests

    Private Const UninstallKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\SeltaVik"
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' SeltaVik's folder as installed, with a user's menu and settings, and its registrations.
    ''' </summary>
    Private Shared Function InstallSeltaVik() As String
        ' The two extra levels let the removal test check that the ObvoZo parent folder goes away
        ' too, not just SeltaVik itself.
        Dim folder As String = Path.Combine(NewFolder("inst"), "ObvoZo", "SeltaVik")
        Directory.CreateDirectory(folder)
        ' The executables and DLLs are copied from the folder where the wizard's assembly was
        ' built, so the test runs against current binaries.
        Dim bin As String = Path.GetDirectoryName(GetType(Wizard).Assembly.Location)
        For Each f As String In {"SeltaVik.exe", "ClearTemp.exe", "Uninstall.exe", "FluentFTP.dll", "System.Resources.Extensions.dll"}
            File.Copy(Path.Combine(bin, f), Path.Combine(folder, f))
        Next
        For Each f As String In {"ROOTprogs.sxml", "my2progs.sxml", "options.xml", "logs.xml"}
            ' Each data file holds the 8 bytes of "<data />", which the 16B space figure on the
            ' options page relies on.
            File.WriteAllText(Path.Combine(folder, f), "<data />")
        Next
        Registry.CreateValue(4, UninstallKey, "DisplayName", "SeltaVik")
        Registry.CreateValue(0, ".sxml", "", "SeltaVik")
        Registry.CreateValue(0, "SeltaVik\shell\open\command", "", folder & "\SeltaVik.exe %1")
        Registry.CreateValue(2, RunKey, "SeltaVik", folder & "\SeltaVik.exe")
        ' The desktop folder may not exist on a bare test machine; creating it first keeps the
        ' write from failing.
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Desktop)
        ' An empty file stands in for the shortcut, since AssertUnregistered only checks that it
        ' exists.
        File.WriteAllText(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "SeltaVik.lnk"), "")
        Return folder
    End Function

    ''' <summary>
    ''' The wizard's copy as started with the installed folder.
    ''' </summary>
    Private Shared Function StartWizard(ByVal folder As String) As Wizard
        ' As My.Application with AuthenticationMode.Windows, which the wizard's Admin check reads.
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent)
        ' A new process starts on the language page.
        OdebratorSpace.modSetup.defPge = 0
        Dim wizard As New Wizard
        ' The private defDir field is set by reflection before Show, so the wizard works on the
        ' scratch install instead of the folder it would otherwise take.
        GetType(Wizard).GetField("defDir", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(wizard, folder)
        wizard.Show()
        Pump(200)
        Return wizard
    End Function

    <Fact>
    Public Sub Start_CopiesItselfToTempAndStartsTheCopyWithTheFolder()
        Dim folder As String = InstallSeltaVik()
        Dim temp As String = NewFolder("untmp")
        ' The path is quoted because the scratch folder could contain spaces.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(folder, "Uninstall.exe") & """")
        start.UseShellExecute = False
        ' TMPDIR is what the runtime's temp path resolves to on Unix, so the copy lands in this
        ' test's own folder.
        start.EnvironmentVariables("TMPDIR") = temp
        Using first As Process = Process.Start(start)
            ' The first instance must end on its own once it has launched the copy; 30 seconds
            ' bounds the wait.
            Assert.True(first.WaitForExit(30000), "the first instance ends")
        End Using
        Assert.True(File.Exists(Path.Combine(temp, "Uninstall.exe")))
        Dim copy As Process = Nothing
        Assert.True(WaitFor(Function()
                                ' Every process's command line is searched for the copied
                                ' executable's path, since the copy is started by the first
                                ' instance and not by the test.
                                copy = Process.GetProcesses.FirstOrDefault(Function(p) CommandLine(p).Contains(Path.Combine(temp, "Uninstall.exe")))
                                Return copy IsNot Nothing
                            End Function), "the copy runs")
        ' The copy receives the installed folder as an argument written as a slash followed by the
        ' folder path.
        Assert.Contains("/" & folder, CommandLine(copy))
        ' The copy would otherwise stay open on its wizard.
        copy.Kill()
    End Sub

    Private Shared Function CommandLine(ByVal p As Process) As String
        Try
            ' /proc/<pid>/cmdline separates arguments with NUL characters, which are turned into
            ' spaces so Contains can match across them.
            Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(ChrW(0), " ")
        Catch
            Return ""
        End Try
    End Function

    <Fact>
    Public Sub Wizard_ShowsItsPagesInBothLanguages()
        Dim folder As String = InstallSeltaVik()
        Dim wizard As Wizard = StartWizard(folder)
        Try
            Assert.Equal(4, wizard.TabControl.TabPages.Count)
            wizard.btnCZ.PerformClick()
            ' The Czech button retitles the form and the buttons, and the English button at the
            ' next step switches them back.
            Assert.Equal(" Odebrat SeltaVik 3.4.0", wizard.Text)
            Assert.Equal("Pokračovat", wizard.btnNext.Text)
            wizard.btnEN.PerformClick()
            Assert.Equal(" Uninstall SeltaVik 3.4.0", wizard.Text)
            wizard.btnNext.PerformClick()
            Assert.Same(wizard.tbpWelcome, wizard.TabControl.SelectedTab)
            Assert.Equal(folder, wizard.txtWelcome.Text)
            Assert.Contains("version 3.4.0", wizard.lblWelcomeInfo.Text)
            wizard.btnNext.PerformClick()
            Assert.Same(wizard.tbpOptions, wizard.TabControl.SelectedTab)
            Assert.Contains("ROOTprogs.sxml", wizard.lblFolder.Text)
            ' Only the two .sxml menus count toward the backup, each 8 bytes, so 2 × 8 = 16.
            Assert.Equal("Space required: 16B", wizard.lblFolderNeed.Text)
            Assert.Equal("Uninstall", wizard.btnNext.Text)
        Finally
            ' Closing asks for confirmation, so "Yes" lets Close dispose the form and end the test
            ' cleanly.
            Using answers As New DialogAnswers("Yes")
                wizard.Close()
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub Wizard_RemovesSeltaVikWithItsDataAfterABackup()
        Dim folder As String = InstallSeltaVik()
        Dim backup As String = NewFolder("backup")
        Dim wizard As Wizard = StartWizard(folder)
        wizard.btnNext.PerformClick()
        wizard.btnNext.PerformClick()
        wizard.chkRemove.Checked = True
        wizard.chkBackup.Checked = True
        ' The folder dialog is answered with OK and the backup path, and the next line checks that
        ' the choice landed in txtFolder.
        Using answers As New DialogAnswers("OK|" & backup.Replace("/", ">"))
            wizard.btnFolder.PerformClick()
        End Using
        Assert.Equal(backup, wizard.txtFolder.Text)
        wizard.btnNext.PerformClick()
        ' The removal runs while the form stays responsive, and btnNext becomes enabled again when
        ' it finishes; the log text is the failure message.
        Assert.True(WaitFor(Function() wizard.btnNext.Enabled), wizard.txtInstall.Text)
        Assert.Equal("<data />", File.ReadAllText(Path.Combine(backup, "ROOTprogs.sxml")))
        Assert.Equal("<data />", File.ReadAllText(Path.Combine(backup, "my2progs.sxml")))
        ' The parent ObvoZo folder is checked, so an emptied but undeleted folder would fail the
        ' test.
        Assert.False(Directory.Exists(Path.GetDirectoryName(folder)), "the folders are gone")
        AssertUnregistered()
        Assert.Contains("were backuped to", wizard.txtInstall.Text)
        Assert.Contains("was removed from your computer", wizard.txtInstall.Text)
        Assert.Equal(100, wizard.pgbInstall.Value)
        wizard.btnNext.PerformClick()
        ' Next on the last page ends the wizard and disposes the form.
        Assert.True(wizard.IsDisposed)
    End Sub

    <Fact>
    Public Sub Wizard_DefaultChoiceKeepsTheMenusAndRemovesTheRest()
        Dim folder As String = InstallSeltaVik()
        Dim wizard As Wizard = StartWizard(folder)
        wizard.btnNext.PerformClick()
        wizard.btnNext.PerformClick()
        wizard.btnNext.PerformClick()
        Assert.True(WaitFor(Function() wizard.btnNext.Enabled), wizard.txtInstall.Text)
        ' With neither box checked, only the two menus remain; the names are sorted without case,
        ' so my2progs comes before ROOTprogs.
        Assert.Equal({"my2progs.sxml", "ROOTprogs.sxml"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f.ToLower))
        AssertUnregistered()
        Assert.Contains("Some files remain in folder", wizard.txtInstall.Text)
        Assert.Contains("was removed from your computer", wizard.txtInstall.Text)
        wizard.btnNext.PerformClick()
    End Sub

    <Fact>
    Public Sub Wizard_ShowsAFailedBackupInsteadOfTheRemoval()
        Dim folder As String = InstallSeltaVik()
        Dim missing As String = Path.Combine(NewFolder("backup"), "missing")
        Dim wizard As Wizard = StartWizard(folder)
        wizard.btnNext.PerformClick()
        wizard.btnNext.PerformClick()
        wizard.chkBackup.Checked = True
        ' The backup path is typed straight into the field, bypassing the dialog, so it can name a
        ' folder that does not exist.
        wizard.txtFolder.Text = missing
        wizard.btnNext.PerformClick()
        Assert.True(WaitFor(Function() wizard.btnNext.Enabled), wizard.txtInstall.Text)
        Assert.Contains(missing, wizard.txtInstall.Text)
        ' A failed backup must stop the removal, so the success message must not appear.
        Assert.DoesNotContain("was removed from your computer", wizard.txtInstall.Text)
        wizard.btnNext.PerformClick()
    End Sub

    Private Shared Sub AssertUnregistered()
        Assert.False(File.Exists(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "SeltaVik.lnk")))
        Assert.False(Registry.DoesRegKeyExist(4, UninstallKey))
        Assert.False(Registry.DoesRegKeyExist(0, ".sxml"))
        Assert.False(Registry.DoesRegKeyExist(0, "SeltaVik"))
        ' A missing Run value reads back as "", which is how its removal shows here.
        Assert.Equal("", Registry.QueryRegValue(2, RunKey, "SeltaVik"))
    End Sub

    <Fact>
    Public Sub Closing_AsksFirstAndNoKeepsTheWizardOpen()
        Dim wizard As Wizard = StartWizard(InstallSeltaVik())
        Using answers As New DialogAnswers("No")
            wizard.Close()
            ' Single also requires that exactly one dialog was shown.
            Assert.Contains("Are you sure you want to quit SeltaVik setup?", answers.Texts.Single)
        End Using
        Assert.True(wizard.Visible)
        Using answers As New DialogAnswers("Yes")
            wizard.Close()
        End Using
        Assert.True(wizard.IsDisposed)
    End Sub

    <Fact>
    Public Sub SharedMemory_TellsSeltaVikToExitWhenTheUserMovesOn()
        Dim wizard As Wizard = StartWizard(InstallSeltaVik())
        Dim read = Function()
                       ' FileMode.Open fails unless the wizard has already created the NORNENEX
                       ' file in the temp folder, so each read also checks that it exists.
                       Using memory As MemoryMappedFile = MemoryMappedFile.CreateFromFile(Path.Combine(Path.GetTempPath(), "NORNENEX"), FileMode.Open, Nothing, 1024)
                           Using view As MemoryMappedViewAccessor = memory.CreateViewAccessor()
                               Dim bytes(1023) As Byte
                               view.ReadArray(0, bytes, 0, bytes.Length)
                               Dim text As String = System.Text.Encoding.Unicode.GetString(bytes)
                               ' The text is UTF-16 up to its first NUL; if none of the 1024 bytes
                               ' is zero, IndexOf gives -1 and Substring throws.
                               Return text.Substring(0, text.IndexOf(ChrW(0)))
                           End Using
                       End Using
                   End Function
        wizard.btnNext.PerformClick()
        ' After the first Next, the language page has been left but nothing has been written yet.
        Assert.Equal("", read())
        wizard.btnNext.PerformClick()
        ' Reaching the options page writes the exit request that the running program reads.
        Assert.Equal("NORNENEX:SeltaVik:EXIT", read())
        Using answers As New DialogAnswers("Yes")
            wizard.Close()
        End Using
        ' Closing the wizard clears the message again, so a later start of the program is not told
        ' to exit.
        Assert.Equal("", read())
    End Sub

End Class
