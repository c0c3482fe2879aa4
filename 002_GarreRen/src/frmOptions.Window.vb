Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices 'shutdown
Imports System.Net
Imports System.ComponentModel

Partial Friend Class frmOptions
  Inherits System.Windows.Forms.Form

  Public WithEvents lblActivation As System.Windows.Forms.Label

  ''' <summary>
  ''' The balloon tip appears at most once while Help.Import stays False. The first mouse move over
  ''' the form shows it for 5000 ms at offset (280, -50) from tabCon, then sets the flag so that
  ''' every later move skips the block.
  ''' </summary>
  Private Sub frmOptions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    If Not Help.Import Then
      Dim sTip As String = IIf(bLge, "Import: Zkuste si přidat první" & NR & "položky do SeltaVik menu.", "Import: Try to add first" & NR & "items to SeltaVik menu.")
      Dim obj As New System.Windows.Forms.ToolTip
      obj.IsBalloon = True
      obj.Show(sTip, tabCon, 280, -50, 5000)
      Help.Import = True
    End If
  End Sub

  ''' <summary>
  ''' A running download is only asked to stop here. The worker notices CancellationPending after
  ''' its next four-byte chunk, sets WebText to "cancel" and closes its file. The cursor is reset
  ''' because lblUpdate_Click switched it to AppStarting.
  ''' </summary>
  Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If bgwDownload.IsBusy Then
      bgwDownload.CancelAsync()
    End If
    Me.Cursor = Windows.Forms.Cursors.Default
  End Sub

  ''' <summary>
  ''' Translate runs first because it captions the seven lvwMenu items that loadResources then gives
  ''' icons to. It also refills cbxActivation before any later loader can read or select from it.
  ''' </summary>
  Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Translate()
    sdLoadComboItems(cbxShutdown)
    loadResources()
    loadScreen()
    loadStartup()
    loadEmail()
    loadHotkey()
    loadImport()
    loadFTP()
    loadLogs()
  End Sub

  ''' <summary>
  ''' Switching to any tab scrolls lvwLogs to its newest, last entry. The count check keeps an empty
  ''' list from asking for item -1.
  ''' </summary>
  Private Sub tabCon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabCon.SelectedIndexChanged
    If lvwLogs.Items.Count > 0 Then lvwLogs.Items(lvwLogs.Items.Count - 1).EnsureVisible()
  End Sub

  ''' <summary>
  ''' Builds two 16x16 image lists with 32-bit colour depth. The first is attached to lvwMenu, and
  ''' its keys are assigned by fixed index, so lvwMenu must already hold seven items in the order
  ''' Translate captions them. The second, imgSystem, is filled by key only and is not attached to
  ''' any control here.
  ''' </summary>
  Private Sub loadResources()
    imgMenuItem = New ImageList
    imgMenuItem.ImageSize = New Drawing.Size(16, 16)
    imgMenuItem.ColorDepth = ColorDepth.Depth32Bit
    lvwMenu.SmallImageList = imgMenuItem

    imgMenuItem.Images.Add("alarm", My.Resources.alarm)
    lvwMenu.Items(0).ImageKey = "alarm"
    imgMenuItem.Images.Add("calc", My.Resources.calc)
    lvwMenu.Items(1).ImageKey = "calc"
    imgMenuItem.Images.Add("nornenex", My.Resources.seltavik1)
    lvwMenu.Items(2).ImageKey = "nornenex"
    imgMenuItem.Images.Add("synch", My.Resources.synch16)
    lvwMenu.Items(3).ImageKey = "synch"
    imgMenuItem.Images.Add("res", My.Resources.display16)
    lvwMenu.Items(4).ImageKey = "res"
    imgMenuItem.Images.Add("end", My.Resources._end)
    lvwMenu.Items(5).ImageKey = "end"
    imgMenuItem.Images.Add("shutdown", My.Resources.shutdown)
    lvwMenu.Items(6).ImageKey = "shutdown"

    imgSystem = New ImageList
    imgSystem.ImageSize = New Drawing.Size(16, 16)
    imgSystem.ColorDepth = ColorDepth.Depth32Bit
    imgSystem.Images.Add("98", My.Resources._98_16)
    imgSystem.Images.Add("2000", My.Resources._2000_16)
    imgSystem.Images.Add("me", My.Resources.me_16)
    imgSystem.Images.Add("xp", My.Resources.xp_16)
    imgSystem.Images.Add("vista", My.Resources.vista_16)
    imgSystem.Images.Add("7", My.Resources._7_16)
  End Sub

  ''' <summary>
  ''' Every caption is chosen by bLge: True picks the Czech text and False the English. Menu and
  ''' hotkey labels copy frmMain's menu item texts instead, so they read the same as the main menu.
  ''' </summary>
  Private Sub Translate()
    cmdSave.Text = IIf(bLge, "Použít", "Apply")
    cmdCancel.Text = IIf(bLge, "Storno", "Cancel")
    With FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
      lblApp.Text = .ProductName & "  " & IIf(bLge, "Verze", "Version") & " " & .FileMajorPart & "." & .FileMinorPart & "." & .FileBuildPart
      lblCop.Text = .LegalCopyright
    End With
    Me.Text = IIf(bLge, "Nastavení", "Options")
    lblFree.Text = IIf(bLge, "Produkt je freeware, ", "This product is freeware, ")
    ' lblLic is moved to start where lblFree ends, overlapping it by 7 pixels, so the two labels
    ' read as one sentence. The result depends on lblFree's Width already matching the text just
    ' set.
    lblLic.Left = lblFree.Left + lblFree.Width - 7
    lblLic.Text = IIf(bLge, "čtěte licenční podmínky.", "read licence conditions.")
    lblUpdate.Text = IIf(bLge, "Zjistit dostupnost nové verze", "check availability of new version")
    lblWhen.Text = IIf(bLge, "Když nastartuje System:", "When System starts:")
    lblBulbs.Text = IIf(bLge, "Počet žárovek v SysTray", "Number of bulbs in SysTray")
    lblShutdown.Text = IIf(bLge, "Možnosti vypnutí systému:", "Shutdown system options:")
    chkStart.Text = IIf(bLge, "Spustit SeltaVik do systray", "Launch SeltaVik to systray")
    chkTemp.Text = IIf(bLge, "Vyčistit Temp složku při dalším startu", "Clean Temp folder next start once")
    ToolTipHelp.SetToolTip(chkTemp, IIf(bLge, "Windows Temp složka se používá k odkládání dočasných souborů.", "Windows Temp folder is used to put the temporary files off."))
    lblMenu.Text = IIf(bLge, "Položky hlavního menu:", "Main menu items:")
    chkHelp.Text = IIf(bLge, "Aktivovat nápovědu prvního spuštění", "Reactivate help of first launch")
    'menu items
    lvwMenu.Items(0).Text = frmMain.smiAlarmClock.Text
    lvwMenu.Items(1).Text = frmMain.smiCalculator.Text
    lvwMenu.Items(2).Text = frmMain.smiPrograms.Text
    lvwMenu.Items(3).Text = frmMain.smiSynchronize.Text
    lvwMenu.Items(4).Text = frmMain.smiScreen.Text
    lvwMenu.Items(5).Text = frmMain.smiEndProgram.Text
    lvwMenu.Items(6).Text = frmMain.smiShutdownSystem.Text
    'emails
    lblAccount.Text = IIf(bLge, "Emailový účet pro odesílání emailů Budíkem", "Email account for sending emails via Alarmclock")
    lblHost.Text = IIf(bLge, "SMTP server a váš email:", "SMTP server and your email:")
    lblAuthorization.Text = IIf(bLge, "Uživatelské jméno a heslo:", "Username and password:")
    'hotkeys
    lblHotkey.Text = IIf(bLge, "Umístěte kurzor myši do obdélníku hotkey, kterou chcete změnit a stiskněte novou kombinaci. Pokud hotkey nechcete, stiskněte klávesu Backspace.", "Place mouse cursor on rectangle of hotkey you would like to change and type new hotkey. Type key Backspace when you want to cancel hotKey.")
    lblAlarm.Text = frmMain.smiAlarmClock.Text
    lblCalc.Text = frmMain.smiCalculator.Text
    lblStart.Text = frmMain.smiPrograms.Text
    'import programs to SeltaVik
    lblImport.Text = IIf(bLge, "Vyberte, které programy importovat do nabídky SeltaVik:", "Choose programs to be imported to menu SeltaVik:")
    lblExport.Text = IIf(bLge, "Export SeltaVik menu současného uživatele", "Exporting SeltaVik menu of current user")
    btnImport.Text = IIf(bLge, "Importovat", "Import")
    btnExport.Text = IIf(bLge, "Exportovat", "Export")
    'screen
    lblResolution.Text = IIf(bLge, "Rozlišení Vaší obrazovky:", "Your screen resolution:")
    lblRefresh.Text = IIf(bLge, "frekvence:", "refresh rate:")
    lblSelResolution.Text = IIf(bLge, "Vybranná rozlišení použitelná při spouštění aplikací přes SeltaVik:", "Selected resolutions when you launch applications via SeltaVik:")
    btnAdd.Text = IIf(bLge, "Přidat", "Add")
    btnRemove.Text = IIf(bLge, "Odebrat", "Remove")
    btnChange.Text = IIf(bLge, "Změnit", "Change")
    ToolTipHelp.SetToolTip(btnChange, IIf(bLge, "Nyní změnit rozlišení obrazovky.", "Change resolution of screen right now."))
    'FTP
    lblFTP.Text = If(bLge, "Nastavení FTP serveru pro synchronizaci souborů", "FTP setting for files´ synchronization")
    lblUserName.Text = If(bLge, "Uživatelské jméno", "User name")
    lblFTPpath.Text = If(bLge, "FTP cesta/adresář", "FTP path/folder")
    lblType.Text = If(bLge, "Typ spojení", "Type conn.")
    lblType.Text = If(bLge, "Typ spojení", "Type conn.")
    ToolTipHelp.SetToolTip(cboType, IIf(bLge, "Aktivní spojení je rychlejší, ale vyžaduje povolení firewallu.", "Connection Active is faster, but you must allow it in firewall."))
    lblPassword.Text = If(bLge, "Heslo účtu", "Account password")
    lblEncrypt.Text = If(bLge, "Heslo pro šífrování souborů na serveru", "Password to encrypt files on FTP server")
    btnTest.Text = If(bLge, "Test připojení", "Test connection")
    btnFiles.Text = If(bLge, "Výběr souborů", "Select files")
    'click actzjs
    lblActivation.Text = If(bLge, "Způsob aktivace položky ve SeltaVik menu", "Way of item activation in SeltaVik menu - left")
    ' Clearing first keeps a repeated Translate from doubling the list. The three entries are
    ' always added in this order, so SelectedIndex 0, 1 and 2 map to them as listed.
    cbxActivation.Items.Clear()
    cbxActivation.Items.Add(If(bLge, "Dvoj-klik", "DoubleClick"))
    cbxActivation.Items.Add(If(bLge, "Jeden klik", "One click"))
    cbxActivation.Items.Add(If(bLge, "Dva kliky", "Two clicks"))
  End Sub

  ''' <summary>
  ''' Closing without saving still calls frmMain.proLoadProgs and doHotKeys(True, False), the
  ''' reverse flags of the failed-save call in cmdSave_Click. Nothing is written to options.xml on
  ''' this path.
  ''' </summary>
  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    frmMain.proLoadProgs()
    frmMain.doHotKeys(True, False)
    Me.Close()
  End Sub

  ''' <summary>
  ''' All save routines run before activateHotkey is asked. Only when it returns True is options.xml
  ''' rewritten, and then only if setOpt has changes, before the form closes. On False the form
  ''' stays open and frmMain.doHotKeys(False, True) runs instead.
  ''' </summary>
  Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
    SaveOptions()
    If (activateHotkey()) Then
      If setOpt.HasChanges Then
        setOpt.WriteXml(iniCesta & "options.xml")
      End If
      Me.Close()
    Else
      frmMain.doHotKeys(False, True)
    End If
  End Sub

  ''' <summary>
  ''' The six save routines run in this fixed order. The "install" step of lblUpdate_Click calls
  ''' this too, just before launching the installer.
  ''' </summary>
  Private Function SaveOptions() As Boolean
    saveStartup()
    saveEmail()
    saveHotkey()
    saveFTP()
    saveImport()
    saveScreen()
  End Function

  ''' <summary>
  ''' One handler serves both link labels, and the label's own text is what gets opened. That text
  ''' must therefore be a full web address or a mailto: link for the shell to find a client.
  ''' </summary>
  Private Sub llbMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbMail.LinkClicked, llbVb.LinkClicked
    Dim llb As LinkLabel = CType(sender, LinkLabel)
    llb.LinkVisited = True
    ' Process.Start throws when no default mail or web client is registered. The catch then copies
    ' an address to the clipboard and explains this in a warning box.
    Try
      System.Diagnostics.Process.Start(llb.Text)
    Catch ex As Exception
      ' For a mailto: link a fixed bare address is copied rather than the link text, so the
      ' clipboard holds no mailto: prefix.
      Dim s As String = If(llb.Text.StartsWith("mailto:"), "info@mail.example", llb.Text)
      Clipboard.SetText(s)
      MessageBox.Show("Není nastaven výchozí " & If(llb.Text.StartsWith("mailto:"), "emailový", "internetový") & " klient v systému." & NR & "Adresa " & s & " byla zkopírována do schránky.", "Nefunkční odkaz", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Try
  End Sub

  ''' <summary>
  ''' The licence text is an embedded resource whose name picks CZ or EN by bLge. Its bytes are read
  ''' whole, turned into text by BytesToString and shown modally in a frmReport owned by this form.
  ''' </summary>
  Private Sub lblLic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblLic.Click
    Dim s = Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("GarreRen.License" & IIf(bLge, "CZ", "EN") & ".txt")
    Dim bytes = New BinaryReader(s).ReadBytes(s.Length)
    s.Close()
    Dim frm As New frmReport
    With frm
      .SetText = "License"
      .ReportList = BytesToString(bytes)
      .ShowDialog(Me)
    End With
  End Sub

  ''' <summary>
  ''' lblUpdate.Tag drives a small state machine: "check" starts a version check, "download" fetches
  ''' the installer and "install" runs it. While a step runs the tag holds "checking", "downloading"
  ''' or "installing", which match no case, so clicks meanwhile do nothing.
  ''' </summary>
  Private Sub lblUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblUpdate.Click
    Select Case lblUpdate.Tag.ToString
      Case "check"
        'I'm gonna check whether there is available final version. It occurs only if last alpha/beta version has been installed.
        lblUpdate.Cursor = Cursors.Default
        lblUpdate.Tag = "checking"
        lblUpdate.Font = New Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        lblUpdate.Text = IIf(bLge, "Zjišťuji novou verzi....", "Checking new version....")
        Me.Cursor = Cursors.AppStarting
        ' WebText carries the address into the worker, which overwrites it with its result for
        ' bgwDownload_RunWorkerCompleted.
        WebText = "http://" & WebPage & "/SeltaVik.ver"
        ' RunWorkerAsync throws while the worker is busy. The tag change above is what makes a
        ' second click fall through instead.
        bgwDownload.RunWorkerAsync()
      Case "download"
        'User wants to install available new update/final
        lblUpdate.Cursor = Cursors.Default
        lblUpdate.Tag = "downloading"
        lblUpdate.Font = New Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        lblUpdate.Text = IIf(bLge, "Stahuji novou verzi....", "Downloading new version....")
        Me.Cursor = Cursors.AppStarting
        WebText = "http://" & WebPage & "/programs/InstSeltaVik.exe"
        bgwDownload.RunWorkerAsync()
      Case "install"
        'I will install SeltaVik itself. Result of download's SeltaVik. First it's necessary to save options and then call InstSeltaVik.exe. So close me.
        lblUpdate.Text = IIf(bLge, "Instalace je spuštěná.", "Installation is running.")
        lblUpdate.Tag = "installing"
        ' Options are saved before the installer starts and the form closes, so settings made in
        ' this dialog are written first.
        SaveOptions()
        System.Diagnostics.Process.Start(iniCesta & "InstSeltaVik.exe")
        Me.Close()
    End Select
  End Sub

  ''' <summary>
  ''' bgwDownload_DoWork calls this from the worker thread, where InvokeRequired is True. The call
  ''' is then sent back to this same method on the UI thread through Invoke, which waits until the
  ''' text is set.
  ''' </summary>
  Private Sub SetText(ByVal TextControl As Windows.Forms.Control, ByVal sText As String)
    'http://www.dotnetperls.com/control-invokerequired
    If TextControl.InvokeRequired Then
      Dim bc As New SetTextCallback(AddressOf SetText)
      Invoke(bc, New Object() {TextControl, sText})
    Else
      TextControl.Text = sText
    End If
  End Sub

  ''' <summary>
  ''' Matches SetText's parameters so that AddressOf SetText can be wrapped for Invoke.
  ''' </summary>
  Private Delegate Sub SetTextCallback(ByVal TextControl As Control, ByVal sText As String)

  ''' <summary>
  ''' Runs off the UI thread and reads lblUpdate.Tag to choose between fetching the version text and
  ''' saving the installer. It leaves in WebText the downloaded text, "" on any exception,
  ''' "installing" when the old installer cannot be removed, or "cancel". A finished download leaves
  ''' the installer address there unchanged.
  ''' </summary>
  Private Sub bgwDownload_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwDownload.DoWork
    Dim wrReq As WebRequest
    Dim wrResp As HttpWebResponse = Nothing
    Dim outstream As FileStream = Nothing
    Try
      wrReq = WebRequest.Create(WebText)
      wrResp = wrReq.GetResponse()
      ' The check reads exactly ContentLength bytes, and the download loop runs up to the same
      ' count.
      Dim length As Integer = wrResp.ContentLength
      Dim stream As Stream = wrResp.GetResponseStream()
      If (lblUpdate.Tag.ToString = "checking") Then
        Dim reader As New BinaryReader(stream)
        ' The whole reply, for example "123", is read at once and turned into text for the version
        ' comparison.
        Dim bytes() As Byte = reader.ReadBytes(length)
        WebText = BytesToString(bytes)
        reader.Close()
      Else
        ' Read in file
        Dim download As String = iniCesta & "InstSeltaVik.exe"
        ' first of all try to kill the file
        If Not KillFile(download, False, False) Then
          WebText = "installing"
          Exit Sub
        End If
        ' Append mode creates the file when it was removed above.
        outstream = New FileStream(download, FileMode.Append)
        Dim incoming(3) As Byte, intPer, intStart As Integer
        ' The body is copied in chunks of at most four bytes. For length 10 the loop runs with
        ' intStart 0, 4 and 8, wanting 4, 4 and 2 bytes.
        For intStart = 0 To length - 1 Step 4
          ' Read the stream into a temporary packet
          Dim nWant As Integer = Math.Min(4, length - intStart), nGot As Integer = 0
          ' Stream.Read may return fewer bytes than asked, so it is repeated until the chunk is
          ' full. A 0 result means the stream ended early, and the partial chunk is written as it
          ' is.
          Do While nGot < nWant
            Dim nRead As Integer = stream.Read(incoming, nGot, nWant - nGot)
            If nRead = 0 Then Exit Do
            nGot += nRead
          Loop
          outstream.Write(incoming, 0, nGot)
          ' The percentage uses floating division and CInt rounding: for length 1000, intStart 4
          ' gives 0.4 → 0 and intStart 8 gives 0.8 → 1. The label changes only when the rounded
          ' value changes, so SetText runs at most about a hundred times.
          If CInt(intStart / length * 100) <> intPer Then
            intPer = CInt(intStart / length * 100)
            SetText(lblUpdate, IIf(bLge, "Stahuji novou verzi....", "Downloading new version....") & intPer & "%")
          End If
          ' Cancellation is checked once per chunk, and the bytes written so far stay in the file
          ' on disk.
          If bgwDownload.CancellationPending Then
            WebText = "cancel"
            outstream.Close()
            Exit Sub
          End If
        Next
        outstream.Close()
      End If
      stream.Close()
    Catch noFile As Exception
      ' Any failure, from connecting to writing, is reported as "", which the completion handler
      ' shows as a failed connection. An open output file is closed but not removed.
      WebText = ""
      If outstream IsNot Nothing Then outstream.Close()
    Finally
      ' Closing the response also closes its stream, on every exit.
      If wrResp IsNot Nothing Then wrResp.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Runs on the UI thread after DoWork and turns WebText into the label's next state. In the first
  ''' three cases the Tag keeps "checking" or "downloading" here, so lblUpdate_Click matches no case
  ''' for later clicks.
  ''' </summary>
  Private Sub bgwDownload_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDownload.RunWorkerCompleted
    Me.Cursor = Cursors.Default
    Dim avail As Integer
    Select Case WebText
      Case ""
        lblUpdate.Text = IIf(bLge, "Nelze se připojit.", "Connection failed.")
      Case "installing"
        lblUpdate.Text = IIf(bLge, "Instalace je spuštěná.", "Installation is running.")
      Case "cancel"
        lblUpdate.Text = IIf(bLge, "Operace byla ukončena.", "Operation has aborted.")
      Case Else
        If lblUpdate.Tag.ToString = "checking" Then
          ' A reply that is not numeric counts as version 0. A newer version is shown from its
          ' first three characters as digits, so "124" becomes "1.2.4".
          avail = If(IsNumeric(WebText), CInt(WebText), 0)
          If avail <= appVersion Then
            lblUpdate.Text = IIf(bLge, "Současná verze je aktuální.", "Present version is up to date.")
          Else
            lblUpdate.Cursor = Cursors.Hand
            ' The tag "download" and the underlined, hand-cursor label turn the next click into
            ' the installer download.
            lblUpdate.Tag = "download"
            lblUpdate.Font = New Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
            lblUpdate.Text = IIf(bLge, "Stáhnout novou verzi ", "Download new version ") & WebText.Substring(0, 1) & "." & WebText.Substring(1, 1) & "." & WebText.Substring(2, 1)
          End If
        Else
          'installation of SeltaVik download is available
          lblUpdate.Cursor = Cursors.Hand
          ' With the tag "install", the next click saves options, starts the downloaded installer
          ' and closes the form.
          lblUpdate.Tag = "install"
          lblUpdate.Font = New Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
          lblUpdate.Text = IIf(bLge, "Nainstalovat novou verzi ", "Install new version ")
        End If
    End Select
  End Sub

End Class
