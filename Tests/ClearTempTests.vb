Imports System.IO
Imports Xunit
Imports ClearTemp.Module1

Public Class ClearTempTests

    Private Shared Function NewFolder() As String
        ' The GUID parent keeps each test's folder apart; the folder itself is named "Temp" inside
        ' it.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ct" & Guid.NewGuid.ToString("N"), "Temp")
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' SetLength gives the file its size without writing data.
    ''' </summary>
    Private Shared Sub Touch(ByVal file As String, Optional ByVal size As Long = 1)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using fs As New FileStream(file, FileMode.Create)
            fs.SetLength(size)
        End Using
    End Sub

    <Fact>
    Public Sub Main_ClearsTheTempFolderGivenByTmpdir()
        Dim temp As String = NewFolder()
        Touch(Path.Combine(temp, "a.txt"))
        Touch(Path.Combine(temp, "sub", "deeper", "b.log"))
        ' Just over 400,000,000 bytes; the test expects Main to leave a file this large in place.
        Touch(Path.Combine(temp, "big", "large.bin"), 400000001)
        ' "Users" and a dot-named folder are among the names Exist refuses below, and Main must
        ' leave what is inside them.
        Touch(Path.Combine(temp, "Users", "kept.txt"))
        Touch(Path.Combine(temp, ".hidden", "kept.txt"))
        ' ClearTemp runs as its own process under mono, so the TMPDIR set below decides the temp
        ' folder it clears.
        Dim start As New ProcessStartInfo("mono", """" & GetType(ClearTemp.Module1).Assembly.Location & """")
        start.UseShellExecute = False
        start.EnvironmentVariables("TMPDIR") = temp
        Using p As Process = Process.Start(start)
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
        Assert.False(File.Exists(Path.Combine(temp, "a.txt")))
        Assert.False(Directory.Exists(Path.Combine(temp, "sub")))
        Assert.True(File.Exists(Path.Combine(temp, "big", "large.bin")))
        Assert.True(File.Exists(Path.Combine(temp, "Users", "kept.txt")))
        Assert.True(File.Exists(Path.Combine(temp, ".hidden", "kept.txt")))
        ' Only the folder's contents go; the folder itself stays.
        Assert.True(Directory.Exists(temp))
    End Sub

    <Fact>
    Public Sub GetFiles_FollowsIncludeAndOmitPatterns()
        Dim temp As String = NewFolder()
        Touch(Path.Combine(temp, "one.TXT"))
        Touch(Path.Combine(temp, "two.log"))
        Touch(Path.Combine(temp, "three.tmp"))
        Touch(Path.Combine(temp, "inner", "four.txt"))
        ' Keeps only file names and sorts them, so the checks do not depend on the order GetFiles
        ' returns.
        Dim names = Function(list As ArrayList) list.Cast(Of String).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n).ToArray
        ' Patterns are separated by ";" and matched without regard to case ("one.TXT" fits
        ' "*.txt"); True also searches "inner".
        Assert.Equal({"four.txt", "one.TXT", "two.log"}, names(myFolder.GetFiles(temp, True, "*.txt;*.log")))
        ' An empty include list with omit "*.log" returns every other file, and False stays out of
        ' subfolders.
        Assert.Equal({"one.TXT", "three.tmp"}, names(myFolder.GetFiles(temp, False, "", "*.log")))
        ' Omit patterns are applied after the include list: one.TXT and two.log match both and are
        ' dropped.
        Assert.Equal({"four.txt"}, names(myFolder.GetFiles(temp, True, "*.txt;*.log", "one*;two*")))
        ' A missing folder gives an empty list, not an exception.
        Assert.Empty(myFolder.GetFiles(Path.Combine(temp, "missing"), True))
    End Sub

    <Fact>
    Public Sub Exist_RefusesProtectedNamesAndHiddenFolders()
        Dim temp As String = NewFolder()
        For Each name As String In {"Users", "Windows", "$Recycle.Bin", "System Volume Information", ".hidden"}
            Directory.CreateDirectory(Path.Combine(temp, name))
            Assert.False(myFolder.Exist(Path.Combine(temp, name)), name)
        Next
        Assert.True(myFolder.Exist(temp))
        Assert.False(myFolder.Exist(Path.Combine(temp, "new")))
        Assert.True(myFolder.Create(Path.Combine(temp, "new")))
        ' "users" is refused like "Users", so the protected-name check ignores case.
        Assert.False(myFolder.Create(Path.Combine(temp, "users")))
    End Sub

    <Fact>
    Public Sub RemoveQuotationMarks_CutsQuotesAndSwitches()
        ' The quotes and the switch after the closing quote are cut.
        Assert.Equal("C:\Program Files\a.exe", StringRemoveQuotationMarks("""C:\Program Files\a.exe"" /s"))
        Assert.Equal("C:\a.exe", myFile.RemoveQuotationMarks("C:\a.exe /q"))
        Assert.Equal("/usr/bin/app", myFile.RemoveQuotationMarks("/usr/bin/app /q"))
        Assert.Equal("/tmp/a b/c.txt", StringRemoveQuotationMarks("""/tmp/a b/c.txt"""))
        ' After a URL, " /b" stays part of the text and is not cut as a switch.
        Assert.Equal("http://host/a /b", myFile.RemoveQuotationMarks("http://host/a /b"))
    End Sub

    <Fact>
    Public Sub PathParts_SplitAtEitherSeparator()
        Assert.Equal("a.txt", myFile.Name("C:\Temp\a.txt"))
        ' False leaves out the extension.
        Assert.Equal("a", myFile.Name("/tmp/x/a.txt", False))
        Assert.Equal("C:\Temp", myFile.Path("C:\Temp\a.txt"))
        Assert.Equal("/tmp/x", myFile.Path("""/tmp/x/a.txt"" /s"))
        Assert.Equal("", myFile.Path("a.txt"))
        Assert.Equal("x", myFolder.Name("/tmp/x"))
        Assert.Equal("/tmp", myFolder.Path("/tmp/x"))
        ' Only the part from the last dot counts: "a.b.txt" gives ".txt".
        Assert.Equal(".txt", myFile.Extension("/tmp/x/a.b.txt"))
        Assert.Equal("/s /q", myFile.Arguments("""C:\a b\x.exe"" /s /q"))
        Assert.Equal("/s", myFile.Arguments("/usr/bin/x /s"))
        Assert.Equal("", myFile.Arguments("/usr/bin/x"))
    End Sub

End Class
