' Empties the current user's temporary folder. Main gathers the files below it through
' myFolder.GetFiles, deletes each one silently with myFile.Delete, then removes folders that are
' left empty. myFile and myFolder are static helpers that strip quotes and command-line switches
' from a path before splitting, testing or deleting it, and they show message boxes in Czech or
' English depending on Lge. myFolder.GetFiles walks a tree recursively and keeps its results and
' filter patterns in shared fields, which must be set before its private helpers run. Folders on a
' fixed list of names, or that are hidden, are treated as absent, so nothing inside them is listed
' or deleted.
Imports System.IO

Module Module1
#Region "Language detection"
    ''' <summary>
    ''' True selects Czech text for every message box and caption, False selects English. As a
    ''' Boolean it starts False, so messages are English until GetLocalLanguage sets it.
    ''' </summary>
    Public Lge As Boolean
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

    ''' <summary>
    ''' Clears the temp folder in three passes, all with messages off, so any item that is locked or
    ''' in use is skipped silently. It deletes the files first, then each file's parent folder, then
    ''' each top-level subfolder. Folder deletion is not recursive, so only folders already emptied
    ''' by the earlier passes go away.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        Dim files As ArrayList
        Dim folders As String()
        Dim tempPath As String = My.Computer.FileSystem.SpecialDirectories.Temp
        ' The list holds the top folder's files first and then each subfolder's files,
        ' depth-first. Hidden system files, files over the size limit and hidden or protected
        ' folders are left out.
        files = myFolder.GetFiles(tempPath, True)
        Dim fileName, filePath, folder As String
        For Each fileName In files
            myFile.Delete(fileName, False)
        Next
        ' Deletes each listed file's parent folder unless it is the temp root itself. A parent
        ' that still holds a subfolder fails quietly and stays.
        For Each filePath In files
            If Not myFile.Path(filePath).Replace("/", "\").EndsWith("\Temp") Then
                myFolder.Delete(myFile.Path(filePath), False)
            End If
        Next
        ' This pass catches top-level folders whose subfolders were only emptied and removed in
        ' the previous pass.
        folders = Directory.GetDirectories(tempPath)
        For Each folder In folders
            myFolder.Delete(folder, False)
        Next
    End Sub

    ''' <summary>
    ''' Chooses the message language. A DefaultLanguage value stored in the registry wins, and only
    ''' when it is empty does the system language decide. Only the exact text Czech turns Lge on.
    ''' </summary>
    Private Sub GetLocalLanguage()
        Dim Language As String
        Dim nLocale As Integer = 1024
        Dim nLCType As Integer = 4097
        Language = New String(Chr(0), 256)
        ' The call fills the buffer and returns the count of characters including the terminating
        ' null, so ret - 1 drops that null before comparing.
        Dim ret As Integer = GetLocaleInfo(nLocale, nLCType, Language, Len(Language))
        Dim systemLge As Boolean = Left(Language, ret - 1) = "Czech"
        Dim Path As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\SeltaVik"
        Dim storedLge As String = clsNGSRegistry.QueryRegValue(4, Path, "DefaultLanguage")
        If storedLge <> "" Then Lge = (storedLge = "Czech") Else Lge = systemLge
    End Sub
#End Region

    ''' <summary>
    ''' Reduces a command line to the bare path. With quotes it keeps the text between the first two
    ''' quotes, so "C:\a b\x.exe" /s gives C:\a b\x.exe. With only one quote it keeps everything
    ''' after it.
    ''' </summary>
    Public Function StringRemoveQuotationMarks(ByVal Text As String) As String
        Dim s As Integer
        s = Text.IndexOf(Chr(34))
        If s <> -1 Then
            Text = Text.Substring(s + 1, Len(Text) - s - 1)
        End If
        s = Text.IndexOf(Chr(34))
        If s <> -1 Then
            Text = Text.Substring(0, s)
        End If
        ' A slash after a space marks a switch. The text is cut at that space, so app.exe /q
        ' gives app.exe, while a slash inside a path separates folders. Text containing "//" is
        ' left whole.
        s = Text.IndexOf("//")
        If s = -1 Then
            s = Text.IndexOf(" /")
            If s <> -1 Then
                Text = Text.Substring(0, s)
            End If
        End If
        Return Text
    End Function


    Public Class myFile

#Region "Kontrola názvu"
        ''' <summary>
        ''' Rejects file names containing any separator, wildcard or quote character, as well as the
        ''' apostrophe.
        ''' </summary>
        Public Shared Function isNameSafe(ByVal Name As String) As Boolean
            If Name.Contains("?") Or Name.Contains("'") Or Name.Contains("*") Or Name.Contains("/") Or Name.Contains("<") Or Name.Contains(">") Or Name.Contains(":") Or Name.Contains("\") Or Name.Contains(Chr(34)) Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Looser than isNameSafe: backslash, colon and double quote are allowed because a full
        ''' path needs them, while forward slash, wildcards, angle brackets and the apostrophe still
        ''' fail.
        ''' </summary>
        Public Shared Function isPathSafe(ByVal Path As String) As Boolean
            If Path.Contains("?") Or Path.Contains("'") Or Path.Contains("*") Or Path.Contains("/") Or Path.Contains("<") Or Path.Contains(">") Then Return False
            Return True
        End Function
#End Region

        ''' <summary>
        ''' Path.Combine returns File alone when File is already rooted, so a full path in File
        ''' ignores Folder.
        ''' </summary>
        Public Shared Function Join(ByVal Folder As String, ByVal File As String) As String
            Return IO.Path.Combine(Folder, File)
        End Function

        ''' <summary>
        ''' The extension is taken from the last path segment only, so C:\a.b\file gives an empty
        ''' result, and a.tar.gz gives .gz.
        ''' </summary>
        Public Shared Function Extension(ByVal cesta As String) As String
            If cesta = "" Then : Return "" : End If
            cesta = Name(cesta)
            ' The result includes the dot, so a.txt gives .txt. A name without a dot has none.
            If cesta.LastIndexOf(".") = -1 Then Return ""
            Return Right(cesta, cesta.Length - cesta.LastIndexOf("."))
        End Function

        ''' <summary>
        ''' Takes the segment after the last backslash or slash, once quotes and switches are
        ''' removed. With spriponou False the text from the last dot is cut off, so C:\a.b.txt gives
        ''' a.b. A trailing separator yields an empty name.
        ''' </summary>
        Public Shared Function Name(ByVal cesta As String, Optional ByVal spriponou As Boolean = True) As String
            If cesta = "" Then : Return "" : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim nm As String
            Dim arr As String() = cesta.Split("\"c, "/"c)
            nm = arr(UBound(arr))
            If spriponou = False Then
                If nm.LastIndexOf("."c) <> -1 Then
                    nm = Left(nm, nm.LastIndexOf("."c))
                End If
            End If
            Return nm
        End Function

        Public Shared Function Path(ByVal dPath As String) As String
            If dPath = "" Then : Return "" : End If
            dPath = RemoveQuotationMarks(dPath)
            If dPath.LastIndexOfAny("\/".ToCharArray) = -1 Then : Return "" : End If
            ' Returns the text before the last backslash or slash: C:\Temp\a.txt gives C:\Temp, and
            ' C:\a.txt gives C:.
            Return Left(dPath, dPath.LastIndexOfAny("\/".ToCharArray))
        End Function

        ''' <summary>
        ''' Returns the switches that follow a program path. For a quoted path it skips the closing
        ''' quote and the single character after it, normally a space, so "C:\x.exe" /s gives /s. An
        ''' unquoted path without " /" gives an empty string.
        ''' </summary>
        Public Shared Function Arguments(ByVal cesta As String) As String
            Dim s As Integer
            s = cesta.IndexOf(Chr(34))
            If s <> -1 Then
                cesta = cesta.Substring(s + 1, cesta.Length - s - 1)
            End If
            s = cesta.IndexOf(Chr(34))
            If s <> -1 Then
                Arguments = cesta.Substring(s + 1, cesta.Length - s - 1)
                If Len(Arguments) > 0 Then
                    Arguments = Arguments.Substring(1, Arguments.Length - 1)
                End If
                Exit Function
            Else
                s = cesta.IndexOf(" /")
                If s <> -1 Then
                    ' For an unquoted path this is everything from the first switch on, slash
                    ' included: x.exe /s gives /s.
                    Return cesta.Substring(s + 1, cesta.Length - s - 1)
                End If
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Same steps as StringRemoveQuotationMarks; every myFile method that takes a path calls
        ''' this first.
        ''' </summary>
        Public Shared Function RemoveQuotationMarks(ByVal Text As String) As String
            Dim s As Integer
            s = Text.IndexOf(Chr(34))
            If s <> -1 Then
                Text = Text.Substring(s + 1, Len(Text) - s - 1)
            End If
            s = Text.IndexOf(Chr(34))
            If s <> -1 Then
                Text = Text.Substring(0, s)
            End If
            s = Text.IndexOf("//")
            If s = -1 Then
                s = Text.IndexOf(" /")
                If s <> -1 Then
                    Text = Text.Substring(0, s)
                End If
            End If
            Return Text
        End Function

        ''' <summary>
        ''' FileInfo throws on malformed paths, such as ones with illegal characters, and the catch
        ''' turns that into False instead of an error. A directory path also gives False.
        ''' </summary>
        Public Shared Function Exist(ByVal cesta As String) As Boolean
            If cesta = "" Then : Return False : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim fi As IO.FileInfo
            Try
                fi = New IO.FileInfo(cesta)
                If fi.Exists = False Then
                    Return False
                Else
                    Return True
                End If
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A file that does not exist counts as deleted and returns True. A read-only file is
        ''' deleted only when DelReadOnly is set, which resets its attributes to Normal first.
        ''' Otherwise it fails, and with informovat on, a message box names the file in upper case.
        ''' </summary>
        Public Shared Function Delete(ByVal cesta As String, Optional ByVal informovat As Boolean = True, Optional ByVal DelReadOnly As Boolean = False) As Boolean
            If cesta = "" Then : Return False : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim Info As String
            If Lge Then Info = "Mazání souboru " Else Info = "File deleting"
            Dim fi As IO.FileInfo
            Try
                fi = New IO.FileInfo(cesta)
                If fi.Exists = False Then Return True
                If fi.IsReadOnly Then
                    If DelReadOnly Then
                        fi.Attributes = FileAttributes.Normal
                    Else
                        If informovat Then
                            MsgBox((If(Lge, "Soubor ", "File ")) & UCase(cesta) & (If(Lge, " je nepřístupný.", " is inaccessible.")), MsgBoxStyle.Exclamation, Info)
                        End If
                        Return False
                    End If
                End If
                fi.Delete()
            Catch
                If informovat Then
                    MsgBox((If(Lge, "Soubor ", "File ")) & UCase(cesta) & (If(Lge, " je nepřístupný.", " is inaccessible.")), MsgBoxStyle.Exclamation, Info)
                End If
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Copies only when the source exists and its folder passes myFolder.Exist. The destination
        ''' is removed first with messages on, so a missing destination passes and a read-only one
        ''' stops the copy with a message.
        ''' </summary>
        Public Shared Function Copy(ByVal source As String, ByVal destination As String) As Boolean
            If Exist(source) = True Then
                If myFolder.Exist(Path(source), True) Then
                    If Delete(destination) Then
                        FileCopy(source, destination)
                        Return True
                    End If
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' Success is decided by the copy step alone; the source is then deleted with messages on.
        ''' </summary>
        Public Shared Function Move(ByVal source As String, ByVal destination As String) As Boolean
            If Copy(source, destination) Then
                Delete(source)
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Splits one command line into file name, switches and working folder. For "C:\x\app.exe"
        ''' /q that gives C:\x\app.exe, /q and C:\x. Start failures show a message box titled with
        ''' the file name, except when Err.Number is 5.
        ''' </summary>
        Public Shared Sub Launch(ByVal cesta As String)
            Dim P As New ProcessStartInfo
            P.FileName = RemoveQuotationMarks(cesta)
            P.Arguments = Arguments(cesta)
            P.WorkingDirectory = Path(cesta)
            Try
                Process.Start(P)
            Catch ex As Exception
                If Err.Number <> 5 Then
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, Name(cesta))
                End If
            End Try
        End Sub

    End Class

    Public Class myFolder

#Region "public"
        ''' <summary>
        ''' Unlike myFile.Name, this keeps the whole last segment with no extension handling, and
        ''' C:\Temp\ gives an empty name.
        ''' </summary>
        Public Shared Function Name(ByVal cesta As String) As String
            If cesta = "" Then : Return "" : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim nm As String
            Dim arr As String() = cesta.Split("\"c, "/"c)
            nm = arr(UBound(arr))
            Return nm
        End Function

        Public Shared Function Path(ByVal dPath As String) As String
            If dPath = "" Then : Return "" : End If
            dPath = RemoveQuotationMarks(dPath)
            If dPath.LastIndexOfAny("\/".ToCharArray) = -1 Then : Return "" : End If
            Return Left(dPath, dPath.LastIndexOfAny("\/".ToCharArray))
        End Function

        Private Shared Function RemoveQuotationMarks(ByVal Text As String) As String
            Dim s As Integer
            s = Text.IndexOf(Chr(34))
            If s <> -1 Then
                Text = Text.Substring(s + 1, Len(Text) - s - 1)
            End If
            s = Text.IndexOf(Chr(34))
            If s <> -1 Then
                Text = Text.Substring(0, s)
            End If
            s = Text.IndexOf("//")
            If s = -1 Then
                s = Text.IndexOf(" /")
                If s <> -1 Then
                    Text = Text.Substring(0, s)
                End If
            End If
            Return Text
        End Function

        ''' <summary>
        ''' Removes a single trailing backslash only; a trailing forward slash stays.
        ''' </summary>
        Public Shared Function RemoveLastSlash(ByVal cesta As String) As String
            cesta = RemoveQuotationMarks(cesta)
            If cesta.EndsWith("\") Then : Return cesta.Substring(0, cesta.Length - 1)
            Else : Return cesta
            End If
        End Function

        ''' <summary>
        ''' Exist is also the gate for listing and deleting. It returns False for folders on the
        ''' fixed name list, for hidden folders whose attributes match one of three exact
        ''' combinations, and for folders whose top level cannot be listed. With vytvorit set, a
        ''' missing folder is created before these checks.
        ''' </summary>
        Public Shared Function Exist(ByVal cesta As String, Optional ByVal vytvorit As Boolean = False) As Boolean
            If cesta = "" Then : Return False : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim nam As String
            nam = Name(cesta).ToLower
            If nam = "system volume information" Or nam = "documents and settings" Or nam = "recycler" Or _
                nam = "$recycle.bin" Or nam = "recycled" Or nam = "windows" Or nam = "programdata" Or _
                nam = "msocache" Or nam = "users" Then : Return False : End If
            Try
                Dim di As DirectoryInfo
                di = New DirectoryInfo(cesta)
                If di.Exists = False Then
                    If vytvorit Then : di.Create()
                    Else : Return False
                    End If
                End If
                ' A drive root returns True before the attribute test, since roots usually carry
                ' Hidden and System.
                If di.Root.ToString = di.FullName Then : Return True : End If
                If di.Attributes = (IO.FileAttributes.Hidden Or IO.FileAttributes.Directory) Or _
                    di.Attributes = (IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.Directory) Or _
                    di.Attributes = (IO.FileAttributes.Hidden Or IO.FileAttributes.System Or IO.FileAttributes.Directory) Then : Return False : End If
                ' The result is discarded; listing the folder only proves it can be read, and a
                ' failure lands in the catch as False.
                di.GetFiles("*.txt", SearchOption.TopDirectoryOnly)
            Catch : Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Directory.Delete without the recursive flag succeeds only on an empty folder, and any
        ''' failure shows the not empty message. A folder that fails Exist, missing or protected, is
        ''' left alone and still returns True.
        ''' </summary>
        Public Shared Function Delete(ByVal cesta As String, Optional ByVal Info As Boolean = True) As Boolean
            If cesta = "" Then : Return False : End If
            cesta = RemoveQuotationMarks(cesta)
            Dim Inf As String
            If Lge Then Inf = "Mazání adresáře " Else Inf = "Removing dir"
            Try
                If Exist(cesta) Then IO.Directory.Delete(cesta)
            Catch
                If Info Then MsgBox((If(Lge, "Adresář ", "Dir ")) & UCase(cesta) & (If(Lge, " není prázdný.", " is not empty.")), MsgBoxStyle.Exclamation, Inf)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Folders whose names are on Exist's protected list are refused before creation and return
        ''' False.
        ''' </summary>
        Public Shared Function Create(ByVal cesta As String) As Boolean
            cesta = RemoveQuotationMarks(cesta)
            Return Exist(cesta, True)
        End Function

        ''' <summary>
        ''' Both paths lose a trailing backslash first, so C:\A\ and C:\A compare equal and return
        ''' False. Success is judged by whether the destination exists afterward, so a destination
        ''' that already existed also gives True.
        ''' </summary>
        Public Shared Function Rename(ByVal source As String, ByVal destination As String, Optional ByVal SourceNotExistReturnTrue As Boolean = False) As Boolean
            source = RemoveLastSlash(source)
            destination = RemoveLastSlash(destination)
            If SourceNotExistReturnTrue Then If Not Exist(source) Then Return True
            If source = destination Then : Return False : End If
            Dim diSource As DirectoryInfo
            Dim diDestination As DirectoryInfo
            diSource = New DirectoryInfo(source) : diDestination = New DirectoryInfo(destination)
            If Exist(source) Then : diSource.MoveTo(destination) : End If
            If diDestination.Exists Then : Return True : End If
            Return False
        End Function

        ''' <summary>
        ''' The returned list is the shared alFiles field, cleared at the start of each call. The
        ''' patterns are stored in shared fields before findFiles and getDirs read them. Several
        ''' patterns are separated by semicolons, for example *.txt;*.log.
        ''' </summary>
        Public Shared Function GetFiles(ByVal Path As String, ByVal SubFolders As Boolean, Optional ByVal Patern As String = "", Optional ByVal OmitPatern As String = "") As ArrayList
            alFiles.Clear()
            Path = RemoveQuotationMarks(Path)
            If Not Exist(Path) Then : Return alFiles : End If
            sPatern = Patern : sOmitPatern = OmitPatern
            findFiles(Path)
            If SubFolders Then : getDirs(Path) : End If
            Return alFiles
        End Function
#End Region

#Region "private getfiles"
        Private Shared alFiles As New ArrayList
        Private Shared sPatern, sOmitPatern As String
        ''' <summary>
        ''' Recurses depth-first. A subfolder that fails Exist is skipped together with everything
        ''' beneath it.
        ''' </summary>
        Private Shared Sub getDirs(ByVal mainPath As String)
            Dim path As String
            Dim paths As String()
            paths = Directory.GetDirectories(mainPath)
            For Each path In paths
                If Exist(path) Then
                    findFiles(path)
                    getDirs(path)
                End If
            Next
        End Sub
        Private Shared Sub findFiles(ByVal onePath As String)
            Dim strings As String()
            ' A single pattern is passed to the directory listing as its filter. With no pattern,
            ' or with several separated by semicolons, every file is listed and CheckFile does the
            ' matching.
            If UBound(Split(sPatern, ";"c)) = 0 And sPatern <> "" Then
                strings = Directory.GetFiles(onePath, sPatern)
            Else
                strings = Directory.GetFiles(onePath)
            End If
            Dim fName As String
            Dim nfi As FileInfo
            For Each fName In strings
                nfi = New FileInfo(fName)
                If CheckFile(nfi) Then
                    alFiles.Add(fName)
                End If
            Next
        End Sub
        ''' <summary>
        ''' Keeps a file only if it still exists, is at most 400000000 bytes long, matches at least
        ''' one include pattern when any are given, and matches no omit pattern. Matching uses Like
        ''' on lower-cased names, so *.TXT also accepts a.txt.
        ''' </summary>
        Private Shared Function CheckFile(ByRef File As FileInfo) As Boolean
            If Not File.Exists Then : Return False : End If
            ' Hidden system files are left out, whatever other flags they carry.
            If (File.Attributes And (IO.FileAttributes.Hidden Or IO.FileAttributes.System)) = (IO.FileAttributes.Hidden Or IO.FileAttributes.System) Then _
                : Return False : End If
            If File.Length > 400000000 Then : Return False : End If
            Dim shodaPatern As Boolean
            Dim alternativa As String()
            If sPatern <> "" Then
                alternativa = Split(sPatern, ";"c)
                For Each item As String In alternativa
                    If LCase(File.Name) Like LCase(item) Then : shodaPatern = True : Exit For : End If
                Next
                If Not shodaPatern Then : Return False : End If
            End If
            Dim alternativa2 As String()
            If sOmitPatern <> "" Then
                alternativa2 = Split(sOmitPatern, ";"c)
                For Each item As String In alternativa2
                    If LCase(File.Name) Like LCase(item) Then : Return False : End If
                Next
            End If
            Return True
        End Function
#End Region

    End Class

End Module
