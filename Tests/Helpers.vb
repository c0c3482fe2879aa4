Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports GarreRen

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts SeltaVik in the test's own thread as My.Application does, with its folders pointed at
''' a new scratch folder, and ends it.
''' </summary>
Friend Module SeltaVikRun

    Public Function NewFolder(ByVal prefix As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), prefix & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' The install folder is prepared by the caller before frmMain loads.
    ''' </summary>
    Public Function Install(Optional ByVal prepare As Action(Of String) = Nothing) As String
        Dim folder As String = NewFolder("sv")
        modStart.appCesta = folder & "\"
        modStart.datCesta = modStart.appCesta
        modStart.iniCesta = modStart.appCesta
        modStart.setOpt = New setOptions
        modStart.setProg = New setProgs
        modStart.ShutdownComboBox = New ComboBox
        If prepare IsNot Nothing Then prepare(folder)
        If Not File.Exists(Path.Combine(folder, "options.xml")) Then WriteOptions(folder, Sub(row)
                                                                                          End Sub)
        modStart.setOpt = New setOptions
        frmMain.Show()
        Pump(300)
        Return folder
    End Function

    ''' <summary>
    ''' Writes options.xml as SeltaVik does, with the row of this user set by the caller (the
    ''' first-run help already seen).
    ''' </summary>
    Public Sub WriteOptions(ByVal folder As String, ByVal setRow As Action(Of setOptions.tabOptionsRow))
        Dim options As New setOptions
        drOpt = options.tabOptions.NewtabOptionsRow
        drOpt.user = User
        drOpt.firsthelp = False
        setRow(drOpt)
        options.tabOptions.AddtabOptionsRow(drOpt)
        options.WriteXml(Path.Combine(folder, "options.xml"))
    End Sub

    Public Sub Finish()
        frmMain.doHotKeys(False, True)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        If GarreRen.My.MyProject.Forms.m_frmMain IsNot Nothing Then GarreRen.My.MyProject.Forms.m_frmMain.Dispose()
        Pump(100)
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 15000) As Boolean
        Dim until As Date = Now.AddMilliseconds(ms)
        Do Until condition()
            If Now > until Then Return False
            Pump(50)
        Loop
        Return True
    End Function

    Public Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Function FtpServer(ByVal root As String, Optional ByVal port As Integer = 0) As LocalServer
        If port = 0 Then port = FreePort()
        Return New LocalServer("-m pyftpdlib -i 127.0.0.1 -p " & port & " -w -u tester -P secret -d " & root, port)
    End Function

    ''' <summary>
    ''' Sets drOpt's FTP account to the local server, the passwords stored encrypted as the options do.
    ''' </summary>
    Public Sub UseFtp(ByVal row As setOptions.tabOptionsRow, ByVal port As Integer, ByVal folder As String, Optional ByVal key As String = "")
        Dim enc As New StringEncryption("")
        row.ftpServer = "127.0.0.1"
        row.ftpUser = "tester"
        row.ftpPass = enc.Encrypt("secret")
        row.ftpPort = port
        row.ftpType = 0
        row.ftpPath = "127.0.0.1/" & folder
        row.ftpEncrypt = If(key = "", "", enc.Encrypt(key))
    End Sub

    ''' <summary>
    ''' Raises a protected On... event method of a control, as Windows does on a click or a key.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(target, {e})
    End Sub
End Module

''' <summary>
''' A Debian server on 127.0.0.1 (pyftpdlib, aiosmtpd, http.server), with what it prints; stopped
''' on Dispose.
''' </summary>
Friend Class LocalServer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly Proc As Process
    Private ReadOnly Printed As New Text.StringBuilder

    Public Sub New(ByVal args As String, ByVal port As Integer)
        Me.Port = port
        Dim start As New ProcessStartInfo("/usr/bin/python3", args)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        start.EnvironmentVariables("PYTHONUNBUFFERED") = "1"
        Proc = Process.Start(start)
        AddHandler Proc.OutputDataReceived, AddressOf Print
        AddHandler Proc.ErrorDataReceived, AddressOf Print
        Proc.BeginOutputReadLine()
        Proc.BeginErrorReadLine()
        Dim until As Date = Now.AddSeconds(15)
        Do
            Try
                Using c As New TcpClient("127.0.0.1", port)
                End Using
                Exit Sub
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Loop While Now < until
        Throw New TimeoutException(args)
    End Sub

    Private Sub Print(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        SyncLock Printed
            Printed.AppendLine(e.Data)
        End SyncLock
    End Sub

    Public ReadOnly Property Output As String
        Get
            SyncLock Printed
                Return Printed.ToString
            End SyncLock
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Proc.HasExited Then Proc.Kill()
        Proc.WaitForExit(5000)
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that the code under test opens, in order, from a timer of the test's
''' own thread, so that no test waits on one. An answer is the text of the button to press, for a
''' file dialog "Open|/path/of/file", for a folder dialog "OK|>folder>subfolder" (below the folder shown, else the first root), several buttons of one dialog "A+B", or "Close" to close it.
''' Texts keeps the title and the texts of the controls of each dialog answered.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Private ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Clock As New Timer With {.Interval = 100}
    Private ReadOnly Answered As New List(Of Form)
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ByVal ParamArray answerList As String())
        For Each a As String In answerList
            Answers.Enqueue(a)
        Next
        AddHandler Clock.Tick, AddressOf Answer
        Clock.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal Or Answered.Contains(f) Or Answers.Count = 0 Then Continue For
            Dim parts() As String = Answers.Dequeue.Split("|"c)
            Answered.Add(f)
            Dim message = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Texts.Add(f.Text & " " & If(message IsNot Nothing, message.GetValue(f) & " ", "") & String.Join(" ", All(f).Select(Function(c) c.Text)))
            If parts(0) = "Close" Then f.Close() : Exit Sub
            If parts.Length > 1 AndAlso parts(1).StartsWith(">") Then
                Dim tree As TreeView = All(f).OfType(Of TreeView).First
                Dim node As TreeNode = If(tree.SelectedNode, tree.Nodes(0))
                For Each name As String In parts(1).Substring(1).Split(">"c)
                    node.Expand()
                    Pump(300)
                    node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
                Next
                tree.SelectedNode = node
            ElseIf parts.Length > 1 Then
                All(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = parts(1)
            End If
            For Each button As String In parts(0).Split("+"c)
                Pump(300)
                All(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
            Next
            Exit Sub
        Next
    End Sub

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class

''' <summary>
''' SeltaVik's default form instances (its My.Forms), as its own code reaches them.
''' </summary>
Friend Module SeltaVikForms
    Public ReadOnly Property frmMain As GarreRen.frmMain
        Get
            Return GarreRen.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public ReadOnly Property frmOptions As GarreRen.frmOptions
        Get
            Return GarreRen.My.MyProject.Forms.frmOptions
        End Get
    End Property

    Public ReadOnly Property frmSynch As GarreRen.frmSynch
        Get
            Return GarreRen.My.MyProject.Forms.frmSynch
        End Get
    End Property
End Module
