Imports System.IO
Imports Xunit
Imports GarreRen

''' <summary>
''' The rules under SeltaVik's and the uninstaller's jobs: path parts in Windows and Mono form,
''' the FTP client's failures and both of its modes, and refused screen modes.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub SeltaVikPathParts_SplitAtEitherSeparatorAndCutSwitches()
        ' GetName takes the text after the last slash or backslash and drops switches. Passing
        ' False also drops the extension, so b.exe gives b, while the default keeps Uninstall.exe
        ' whole.
        Assert.Equal("app", GetName("/usr/bin/app /s"))
        Assert.Equal("b", GetName("""C:\a b\b.exe"" /x", False))
        Assert.Equal("app", GetName("/usr/bin/app", False))
        ' GetFolder keeps what precedes the last separator, without quotes, and a bare file name
        ' has no folder.
        Assert.Equal("/usr/bin", GetFolder("/usr/bin/app"))
        Assert.Equal("C:\a b", GetFolder("""C:\a b\b.exe"""))
        Assert.Equal("", GetFolder("app.exe"))
        ' Arguments are whatever follows the program path, found after the closing quote when the
        ' path holds spaces.
        Assert.Equal("/s /q", GetArguments("/usr/bin/app /s /q"))
        Assert.Equal("-v", GetArguments("""C:\x y\a.exe"" -v"))
        Assert.Equal("", GetArguments("/usr/bin/app"))
        ' Unquoted text passes through unchanged even with slashes and spaces.
        Assert.Equal("http://host/a /b", StringRemoveQuotationMarks("http://host/a /b"))
        ' The uninstaller's frmMain has its own GetName and GetFolder, which must split paths the
        ' same way; the form is disposed because it is a Form.
        Dim wizard As New OdebratorSpace.frmMain
        Assert.Equal("data", wizard.GetName("C:\A\data.mdb", False))
        Assert.Equal("Uninstall.exe", wizard.GetName("/opt/ObvoZo/Uninstall.exe"))
        Assert.Equal("/opt/ObvoZo", wizard.GetFolder("/opt/ObvoZo/Uninstall.exe"))
        Assert.Equal("C:\A", wizard.GetFolder("C:\A\b.exe"))
        wizard.Dispose()
    End Sub

    <Fact>
    Public Sub Ftp_FailsCleanlyAndWorksInActiveMode()
        Dim root As String = NewFolder("ftp")
        Directory.CreateDirectory(Path.Combine(root, "in"))
        Dim local As String = Path.Combine(NewFolder("loc"), "a.txt")
        File.WriteAllText(local, "abc")
        Using server As LocalServer = FtpServer(root)
            Dim ftp As New KFTP
            ' A refused login returns False, and CloseConnection then resets the client before the
            ' next ConnectToServer.
            Assert.False(ftp.ConnectToServer("127.0.0.1", server.Port, KFTP.ConnectionModes.Passive, "tester", "wrong"))
            ftp.CloseConnection()
            Assert.True(ftp.ConnectToServer("127.0.0.1", server.Port, KFTP.ConnectionModes.Active, "tester", "secret"))
            Assert.False(ftp.SetWorkingDir("missing"))
            Assert.True(ftp.SetWorkingDir("in"))
            Assert.True(ftp.PutFile(local, "a.txt.szjs"))
            Assert.Equal({"a.txt.szjs"}, ftp.GetFileList.Select(Function(f) f.Cesta))
            ' The listing's time is only checked to within about a day either side of now.
            Assert.InRange(ftp.GetFileList.Single.Zmeneno, Now.AddHours(-25), Now.AddHours(25))
            Assert.False(ftp.GetFile(local & ".back", "none.szjs"))
            Assert.True(ftp.GetFile(local & ".back", "a.txt.szjs"))
            Assert.Equal("abc", File.ReadAllText(local & ".back"))
            ' Deleting a file that is already gone must not throw, and the listing is then empty.
            ftp.DeleteFile("a.txt.szjs")
            ftp.DeleteFile("a.txt.szjs")
            Assert.Empty(ftp.GetFileList)
            ftp.CloseConnection()
        End Using
    End Sub

    <Fact>
    Public Sub ScreenModes_RefuseAModeTheDisplayLacks()
        Dim screen As New clsScreenRes
        ' The display is expected to offer 1024x768 at 60 and 75 Hz but no 640x480 mode. So that
        ' size has no rates and is refused, as is 85 Hz, and neither refusal changes the current
        ' mode.
        Assert.True(screen.ChangeResolution(1024, 768, 32, 60))
        Assert.Equal("60,75", screen.ValidRefreshRates(1024, 768))
        Assert.Equal("", screen.ValidRefreshRates(640, 480))
        Assert.False(screen.ChangeResolution(640, 480, 32, 60))
        Assert.False(screen.ChangeResolution(1024, 768, 32, 85))
        Assert.Equal("1024x768", screen.CurrentResolution)
        Assert.Equal("60", screen.CurrentRefreshRate)
    End Sub

End Class
