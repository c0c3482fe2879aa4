Imports Microsoft.Win32
Imports System.Environment
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.web
Imports System.Diagnostics
Imports System.Threading
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Reflection

Module modStart

    Public setProg As New setProgs
    Public setOpt As New setOptions
    Public drOpt As setOptions.tabOptionsRow
    Public Help As FirstHelp
    Public WinNum As Integer
    Public WinName As String
    Public appVersion As Integer

    Public appCesta As String = Application.StartupPath & "\"
    Public datCesta As String = appCesta
    Public iniCesta As String = appCesta
    Public RegPath As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Public NR As String = vbNewLine
    Public User As String = My.User.Name.Substring(My.User.Name.LastIndexOf("\".ToCharArray) + 1)
    Public Admin As Boolean = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
    Public WebPage As String = "vb.sample.example"
    Public AtomIds(3) As Integer
    Public bLge As Boolean
    Public IE9 As Boolean

    Structure FirstHelp
        Public Column As Boolean
        Public Menu As Boolean
        Public SysTray As Boolean
        Public Import As Boolean
        Friend Property Show() As Boolean
            Get
                Return True
            End Get
            Set(ByVal Value As Boolean)
                Column = Not Value
                Menu = Not Value
                SysTray = Not Value
                Import = Not Value
            End Set
        End Property
    End Structure

    Private alFiles As New ArrayList
    Private sPatern As String
    Private sOmitPatern As String

    Public Function GetName(ByVal dPath As String, Optional ByVal dExtension As Boolean = True) As String
        If dPath = "" Then Return ""
        dPath = StringRemoveQuotationMarks(dPath)
        Dim saPath() As String = dPath.Split("\/".ToCharArray)
        GetName = saPath(UBound(saPath))
        If Not dExtension And GetName.Contains(".") Then GetName = Left(GetName, GetName.LastIndexOf(".".ToCharArray))
    End Function

    Public Function GetFolder(ByVal dPath As String) As String
        If dPath = "" Then Return ""
        dPath = StringRemoveQuotationMarks(dPath)
        If dPath.LastIndexOfAny("\/".ToCharArray) = -1 Then Return ""
        Return Left(dPath, dPath.LastIndexOfAny("\/".ToCharArray))
    End Function

    Public Function GetArguments(ByVal FullName As String) As String
        Dim iIndex As Integer
        iIndex = FullName.IndexOf(Chr(34)) 'Těsně za uvozovkou (první uvozovka nemusí být přítomna)
        If iIndex <> -1 Then FullName = FullName.Substring(iIndex + 1, FullName.Length - iIndex - 1)
        iIndex = FullName.IndexOf(Chr(34)) 'Před uvozovkou (kdo je blázen dá uvozovky za argumenty?)
        If iIndex <> -1 Then
            GetArguments = FullName.Substring(iIndex + 1, FullName.Length - iIndex - 1)
            If Len(GetArguments) > 0 Then GetArguments = GetArguments.Substring(1, GetArguments.Length - 1)
            Return GetArguments
        Else
            iIndex = FullName.IndexOf(" /")
            If iIndex <> -1 Then
                Return FullName.Substring(iIndex + 1, FullName.Length - iIndex - 1)
            Else
                Return ""
            End If
        End If
    End Function

    Public Function alGetFiles(ByVal [Path] As String, ByVal SubFolders As Boolean, Optional ByVal Patern As String = "", Optional ByVal OmitPatern As String = "") As ArrayList
        alFiles.Clear()
        [Path] = StringRemoveQuotationMarks([Path])
        If Not IsFolder([Path]) Then Return alFiles
        sPatern = Patern
        sOmitPatern = OmitPatern
        findFiles(Path)
        If SubFolders Then getDirs(Path)
        Return alFiles
    End Function

    Private Sub getDirs(ByVal mainPath As String)
        Dim sPath As String
        For Each sPath In Directory.GetDirectories(mainPath)
            If IsFolder(sPath) Then
                findFiles(sPath)
                getDirs(sPath)
            End If
        Next
    End Sub

    Private Sub findFiles(ByVal onePath As String)
        Dim sPath As String
        Dim sFiles() As String

        If UBound(Split(sPatern, ";")) = 0 And sPatern <> "" Then
            sFiles = Directory.GetFiles(onePath, sPatern)
        Else
            sFiles = Directory.GetFiles(onePath)
        End If
        For Each sPath In sFiles
            If CheckFile(New FileInfo(sPath)) Then alFiles.Add(sPath)
        Next
    End Sub

    Private Function CheckFile(ByRef File As FileInfo) As Boolean
        Dim j As Boolean
        Dim sOnePatern As String
        Dim saPatern() As String
        Dim sOmitOnePatern As String
        Dim saOmitPatern() As String

        If Not File.Exists Then Return False
        If (File.Attributes And (FileAttributes.Hidden Or FileAttributes.System)) = (FileAttributes.Hidden Or FileAttributes.System) Then Return False
        If File.Length > 4 * 10 ^ 8 Then Return False

        If sPatern <> "" Then
            saPatern = Split(sPatern, ";")
            For Each sOnePatern In saPatern
                If LCase(File.Name) Like LCase(sOnePatern) Then
                    j = True
                    Exit For
                End If
            Next
            If Not j Then Return False
        End If

        If sOmitPatern <> "" Then
            saOmitPatern = Split(sOmitPatern, ";")
            For Each sOmitOnePatern In saOmitPatern
                If LCase(File.Name) Like LCase(sOmitOnePatern) Then Return False
            Next
        End If
        Return True
    End Function

    Public Function IsFile(ByVal Soubor As String) As Boolean
        If Soubor = "" Then Return False
        Soubor = StringRemoveQuotationMarks(Soubor)
        Try
            Dim buf As FileInfo = New FileInfo(Soubor)
            If Not buf.Exists Then Return False
        Catch
            Return False
        End Try
        Return True
    End Function

    Public Function KillFile(ByVal Soubor As String, Optional ByVal Info As Boolean = True, Optional ByVal DelReadOnly As Boolean = False) As Boolean
        If Soubor = "" Then Exit Function
        Soubor = StringRemoveQuotationMarks(Soubor)
        Try
            Dim buf As FileInfo = New FileInfo(Soubor)
            If Not buf.Exists Then Return True
            If buf.IsReadOnly Then
                If DelReadOnly Then
                    buf.Attributes = FileAttributes.Normal
                Else
                    If Info Then MsgBox(IIf(bLge, "Soubor ", "File ") & UCase(Soubor) & IIf(bLge, " je nepřístupný.", " is inaccessible."), MsgBoxStyle.Exclamation, frmMain.Text)
                    Return False
                End If
            End If
            buf.Delete()
        Catch
            If Info Then MsgBox(IIf(bLge, "Soubor ", "File ") & UCase(Soubor) & IIf(bLge, " je nepřístupný.", " is inaccessible."), MsgBoxStyle.Exclamation, frmMain.Text)
            Return False
        End Try
        Return True
    End Function

    Public Function IsFolder(ByVal Folder As String) As Boolean
        If Folder = "" Then Return False
        Folder = StringRemoveQuotationMarks(Folder)
        Dim adi = LCase(GetName(Folder))
        If adi = "system volume information" Or adi = "documents and settings" Or adi = "recycler" Or _
            adi = "$recycle.bin" Or adi = "recycled" Or adi = "windows" Or adi = "programdata" Or adi = "msocache" Or adi = "users" Then Return False
        Try
            Dim dir As DirectoryInfo = New DirectoryInfo(Folder)
            If Not dir.Exists Then Return False
            If dir.Root.ToString = dir.FullName Then Return True
            If dir.Attributes = (FileAttributes.Hidden Or FileAttributes.Directory) Or
               dir.Attributes = (FileAttributes.ReadOnly Or FileAttributes.Hidden Or FileAttributes.Directory) Or
               dir.Attributes = (FileAttributes.Hidden Or FileAttributes.System Or FileAttributes.Directory) Then Return False
            dir.GetFiles("*.txt", SearchOption.TopDirectoryOnly)
        Catch
            Return False
        End Try
        Return True
    End Function

    Public Function KillFolder(ByVal Folder As String, Optional ByVal Info As Boolean = True) As Boolean
        If Folder = "" Then Return False
        Folder = StringRemoveQuotationMarks(Folder)
        Try
            If IsFolder(Folder) Then Directory.Delete(Folder)
        Catch
            If Info Then MsgBox(IIf(bLge, "Adresář ", "Dir ") & UCase(Folder) & IIf(bLge, " není prázdný.", " is not empty."), MsgBoxStyle.Exclamation, frmMain.Text)
            Return False
        End Try
        Return True
    End Function

    Public Sub LaunchProcess(ByVal FullPath As String)
        Dim ProcessStartInfo As New System.Diagnostics.ProcessStartInfo
        ProcessStartInfo.FileName = StringRemoveQuotationMarks(FullPath)
        ProcessStartInfo.Arguments = GetArguments(FullPath)
        ProcessStartInfo.WorkingDirectory = GetFolder(FullPath)
        Try
            Process.Start(ProcessStartInfo)
        Catch ex As Exception
            MessageBox.Show(ex.Message, GetName(FullPath), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Function StringRemoveQuotationMarks(ByVal Text As String) As String
        Dim index As Integer
        index = Text.IndexOf(Chr(34)) 'Těsně za uvozovkou (první uvozovka nemusí být přítomna)
        If index <> -1 Then Text = Text.Substring(index + 1, Len(Text) - index - 1)
        index = Text.IndexOf(Chr(34)) 'Před uvozovkou (poslední uvozovka nemusí být přítomna)
        If index <> -1 Then Text = Text.Substring(0, index)
        index = Text.IndexOf("//")
        If index = -1 Then
            index = Text.IndexOf(" /")
            If index <> -1 Then Text = Text.Substring(0, index)
        End If
        Return Text
    End Function

    Public Function KeyDataToString(ByVal KeyKod As Integer) As String
        Dim theKeyConverter As New KeysConverter
        Dim rozl = theKeyConverter.ConvertToInvariantString(KeyKod)
        Return rozl.Replace("+", " + ").ToUpper
    End Function

    Public Function StringToBytes(ByVal Text As String) As Byte()
        Dim Encoder As New System.Text.ASCIIEncoding
        Return Encoder.GetBytes(Text)
    End Function

    Public Function BytesToString(ByVal arrBytes() As Byte) As String
        Dim str As String = ""
        For i As Integer = LBound(arrBytes) To UBound(arrBytes)
            str = str & Chr(arrBytes(i))
        Next
        Return str
    End Function

    Public Function getRes(ByVal strResolution As String) As Resolution
        On Error Resume Next
        Dim s() As String
        s = Split(strResolution, "x")
        If s.Length = 1 Then
            Dim res As New Resolution(0, 0)
            Return res
        End If
        getRes.Width = CInt(s(0))
        getRes.Height = CInt(s(1))
        If s.Length = 3 Then
            getRes.Frequency = CInt(s(2))
        End If
    End Function

    Structure Resolution
        Public Width As Integer
        Public Height As Integer
        Public Frequency As Integer
        Public Sub New(ByVal Width As Integer, ByVal Height As Integer)
            Me.Width = Width
            Me.Height = Height
        End Sub
    End Structure

    Public Class StringEncryption
        Private DES As New TripleDESCryptoServiceProvider
        Private MD5 As New MD5CryptoServiceProvider

        Private Function MD5Hash(ByVal value As String) As Byte()
            Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
        End Function

        Public Sub New(Optional ByVal Password As String = "")
            If Password = "" Then Password = "ENCRYPTION_PASSWORD_PLACEHOLDER"
            DES.Key = MD5Hash(Password)
            DES.Mode = CipherMode.ECB
        End Sub

        Public WriteOnly Property Password() As String
            Set(ByVal Value As String)
                DES.Key = MD5Hash(Value)
            End Set
        End Property

        Function Encrypt(ByVal stringToEncrypt As String) As String
            Dim buffer As Byte()
            Dim Encoder As New UTF8Encoding
            buffer = Encoder.GetBytes(stringToEncrypt)
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
        End Function

        Public Function Decrypt(ByVal encryptedString As String) As String
            If encryptedString = "" Or Trim(encryptedString) = NR Then Return ""
            Try
                Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
                Dim Encoder As New UTF8Encoding
                Decrypt = Encoder.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))
            Catch
                Decrypt = ""
            End Try
        End Function

        Public Function Crypt(ByVal bEncrypt As Boolean, ByVal sText As String) As String
            If bEncrypt Then Return Encrypt(sText) Else Return Decrypt(sText)
        End Function
    End Class

    Public Sub SendEMail(ByVal sSubject As String, ByVal sRecipient As String, ByVal sBody As String, ByVal sEnclosure As String)
        If sEnclosure = "screen" Then
            sEnclosure = Application.StartupPath & "\ScreenShot.png"
            KillFile(sEnclosure, True)
            Dim bmpScreen As Bitmap = GrabScreen()
            bmpScreen.Save(sEnclosure, Drawing.Imaging.ImageFormat.Png)
            bmpScreen.Dispose()
            sSubject = IIf(bLge, "Obrazovka uživatele ", "Screen of user ") & User
        ElseIf sEnclosure <> "" Then
            sSubject = GetName(sEnclosure)
        End If
        Dim Posta As New clsOldMail
        'Odesilatel
        If drOpt.IsemailNull Then Posta.Sender = getSenderEmail() Else Posta.Sender = drOpt.email
        'Adresát
        Posta.Recipient = sRecipient
        'Body
        Posta(False) = sBody
        'Předmět
        Posta.Subject = sSubject
        'Attachment
        Posta.Attachment = sEnclosure
        'Uživatelské jméno a heslo
        If drOpt.username <> "" And drOpt.password <> "" Then
            Dim DS As New StringEncryption
            Posta.UserPass = drOpt.username & ";" & DS.Decrypt(drOpt.password)
        End If
        'Server
        Posta.ServerSmtp = drOpt.server
        'Odeslání
        Dim sResult As String = Posta.Send
        If sResult <> "OK" Then
            MessageBox.Show(sResult, "SeltaVik - " & IIf(bLge, "Email nedoručen", "Email not delivered"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        KillFile(Application.StartupPath & "\ScreenShot.png", False)
    End Sub

    Public Function getSenderEmail() As String
        Dim s As String = drOpt.server
        Dim i As Integer = s.IndexOf(".")
        If i <> -1 Then
            s = s.Substring(i + 1, s.Length - i - 1)
        End If
        If drOpt.username = "" Then
            Return "SeltaVik@" & s
        ElseIf drOpt.username.Contains("@") Then
            Return drOpt.username
        Else
            Return drOpt.username & "@" & s
        End If
    End Function

    Private Function GrabScreen() As Bitmap
        Dim g As Graphics
        Dim bmp As Bitmap
        Dim size As New Size(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
        bmp = New Bitmap(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
        g = Graphics.FromImage(bmp)
        With g
            .CopyFromScreen(New Point(0, 0), New Point(0, 0), size)
            .Dispose()
        End With
        Return bmp
    End Function

    Private sdTimer As New System.Windows.Forms.Timer
    Private sdAbort As Boolean

    Public Sub sdPocitac(ByVal Shutdown As Integer, Optional ByVal Seconds As Integer = 0)
        Select Case drOpt.shutdown
            Case 0
                If sdAbort Then
                    frmMain.smiShutdownSystem.Text = If(bLge, "Vypnout systém", "Shutdown system")
                    Process.Start("Shutdown", "-a")
                Else
                    frmMain.smiShutdownSystem.Text = If(bLge, "Zastavit odpočet", "Abort shutdown")
                    Process.Start("Shutdown", "-s -c """ & IIf(bLge, "Zrušit vypnutí systému můžete do 30 vteřin stejnou volbou v hlavním menu programu SeltaVik.", "Abort shutdown of system you may within 30 seconds by same item of main menu in application SeltaVik.") & """")
                    frmMain.SaveSetting()
                End If
                sdAbort = Not sdAbort
            Case 1
                frmMain.SaveSetting()
                Thread.Sleep(3000)
                Application.SetSuspendState(PowerState.Suspend, False, False)
            Case 2
                Process.Start("Shutdown", "-h")
            Case 3
                frmMain.SaveSetting()
                Process.Start("Shutdown", "-r")
            Case 4
                frmMain.SaveSetting()
                Process.Start("Shutdown", "-l")
        End Select
    End Sub

    Public ShutdownComboBox As New ComboBox

    Public Sub sdLoadComboItems(ByVal newCombo As ComboBox)
        If drOpt.IsshutdownNull Then drOpt.shutdown = 0
        Dim it As String
        For Each it In ShutdownComboBox.Items
            newCombo.Items.Add(it)
        Next
        newCombo.SelectedIndex = drOpt.shutdown
    End Sub

    Public Sub sdSetText()
        If drOpt.IsshutdownNull Then drOpt.shutdown = 0
        frmMain.smiShutdownSystem.Text = ShutdownComboBox.Items.Item(drOpt.shutdown).ToString
    End Sub

End Module

Friend Class NativeMethods
    Public Const WM_HOTKEY As Integer = &H312 'Windows message from Win32 API
    Public Declare Function WindowFromPoint Lib "user32" (ByVal xPoint As Integer, ByVal yPoint As Integer) As IntPtr
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal Id As Integer, ByVal fsModifiers As Integer, ByVal vkey As Integer) As Boolean
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal Id As Integer) As Boolean
    Public Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" (ByVal lpString As String) As Integer
    Public Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As Integer) As Integer
    Public Enum HotkeyModifierFlags
        MOD_ALT = 1
        MOD_CONTROL = 2
        MOD_SHIFT = 4
        MOD_WIN = 8
    End Enum
End Class
