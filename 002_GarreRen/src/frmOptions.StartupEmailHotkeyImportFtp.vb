' Moves option values between the drOpt row and this dialog's controls for startup, email,
' hotkeys, import/export and FTP, then pushes some of them onto frmMain. Each area has a load
' routine that fills controls from drOpt and a save routine that writes them back. saveStartup
' also shows or hides frmMain's tray icons and menu entries. The import routines collect file
' paths from an INI file, a folder, the registry or a button bar and pass them to startImport,
' which builds a new column on frmMain. ImportNEWzjs instead copies themes and their items from
' another exported XML file. Passwords are encrypted with StringEncryption on save, and the FTP
' ones are decrypted on load.
Imports GarreRen.MSjogren.Samples.ShellLink.VB
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Startup"
    ''' <summary>
    ''' Removes any existing startup entry first, then adds a new one only when drOpt.autostart is
    ''' set. The registry value is deleted when it exists; otherwise the shortcut in the Startup
    ''' folder is deleted. Clearing the option therefore removes the entry, and setting it again
    ''' never leaves two.
    ''' </summary>
    Private Sub autostart()
        Dim Program As String = appCesta & "SeltaVik.exe"
        Dim StartupLink As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\SeltaVik.lnk"

        ' The same first argument, 2, is passed to the query, delete and create calls, so all
        ' three address the same value.
        If clsNGSRegistry.QueryRegValue(2, RegPath, "SeltaVik", "") <> "" Then
            clsNGSRegistry.DeleteValue(2, RegPath, "SeltaVik")
        Else
            KillFile(StartupLink, True, False)
        End If

        ' The cleanup above runs even when autostart is off, which is how unticking the option
        ' takes effect.
        If Not (drOpt.autostart) Then Exit Sub

        Try
            clsNGSRegistry.CreateValue(2, RegPath, "SeltaVik", Program)
        Catch
            ' The shortcut is only created when writing the registry value throws. It launches the
            ' program with a hidden window style and uses the program file's first icon.
            Dim newShortcut As New ShellShortcut(StartupLink)

            With newShortcut
                .Path = Program
                .WindowStyle = ProcessWindowStyle.Hidden
                .Description = "SeltaVik is second StartMenu."
                .WorkingDirectory = appCesta
                .IconPath = Program
                .IconIndex = 0
                .Save()
            End With
        End Try
    End Sub
    Private Sub saveStartup()
        ' The flag must be stored before calling autostart, because autostart reads
        ' drOpt.autostart rather than the checkbox.
        drOpt.autostart = chkStart.Checked
        autostart()

        drOpt.cleantemp = chkTemp.Checked
        drOpt.firsthelp = chkHelp.Checked
        Help.Show = drOpt.firsthelp

        ' Item positions 0 to 6 are fixed to individual flags, and loadStartup uses the same
        ' order. Reordering the list items would swap which menu entry each tick controls.
        With lvwMenu
            drOpt.alarmclock = .Items(0).Checked
            drOpt.calculator = .Items(1).Checked
            drOpt.seltavik = .Items(2).Checked
            drOpt.ftpMenu = .Items(3).Checked
            drOpt.resolution = .Items(4).Checked
            drOpt.endprogram = .Items(5).Checked
            drOpt.shutdownsystem = .Items(6).Checked
        End With
        drOpt.bulbs = nudBulb.Value
        drOpt.shutdown = cbxShutdown.SelectedIndex
        sdSetText()

        ' The bulb count decides how many extra tray icons are visible. For example, 2 shows
        ' SysTray2 and hides SysTray3, and 1 hides both.
        With frmMain
            .SysTray2.Visible = drOpt.bulbs > 1
            .SysTray3.Visible = drOpt.bulbs > 2
            .smiAlarmClock.Visible = drOpt.alarmclock
            .smiCalculator.Visible = drOpt.calculator
            .smiPrograms.Visible = drOpt.seltavik
            .smiSynchronize.Visible = drOpt.ftpMenu
            .smiScreen.Visible = drOpt.resolution
            .smiEndProgram.Visible = drOpt.endprogram
            .smiShutdownSystem.Visible = drOpt.shutdownsystem
        End With
    End Sub
    Private Sub loadStartup()
        chkStart.Checked = drOpt.autostart
        chkTemp.Checked = drOpt.cleantemp

        ' Without ClearTemp.exe in the application folder, the option is disabled and its stored
        ' flag is cleared.
        If Not (IsFile(appCesta & "ClearTemp.exe")) Then
            chkTemp.Enabled = False
            drOpt.cleantemp = False
        End If

        ' The help box always starts unticked, whatever firsthelp holds. saveStartup writes it
        ' back, so saving without ticking it turns first help off.
        chkHelp.Checked = False

        With lvwMenu
            .Items(0).Checked = drOpt.alarmclock
            .Items(1).Checked = drOpt.calculator
            .Items(2).Checked = drOpt.seltavik
            .Items(3).Checked = drOpt.ftpMenu
            .Items(4).Checked = drOpt.resolution
            .Items(5).Checked = drOpt.endprogram
            .Items(6).Checked = drOpt.shutdownsystem
        End With
        nudBulb.Value = drOpt.bulbs
    End Sub
    Private Sub chkTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTemp.CheckedChanged
        If chkTemp.Checked Then
            Dim Mes As String
            ' bLge selects the Czech text when True and the English text otherwise; the caption on
            ' the MessageBox line is chosen the same way.
            If Not (bLge) Then
                Mes = "During next start of system Windows you will be asked" _
           & NR & "for admin rights for application ClearTemp.exe." _
            & NR & NR & "Permiting this the temporary files will be deleted" _
             & NR & "from folder Temp. Then this service is deactivated."
            Else
                Mes = "Po dalším startu systému Windows budete požádáni" _
           & NR & "o administrátorské oprávnění k app. ClearTemp.exe." _
            & NR & NR & "Povolením se provede vyčištění složky Temp od do-" _
             & NR & "časných souborů. Poté bude služba sama deaktivována."
            End If
            MessageBox.Show(Mes, If(bLge, "Vyčištění složky Temp", "Clear Temp folder"), _
                  MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub lvwMenu_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwMenu.ItemChecked
        ' Index 4 is the resolution entry, matching drOpt.resolution in saveStartup. Ticking it
        ' while lvwResolut is empty is reverted and a tooltip is shown for 2000 ms. The revert
        ' raises ItemChecked again, but the item is then unchecked, so the handler stops. The same
        ' revert happens when loadStartup ticks the item.
        If e.Item.Index = 4 And e.Item.Checked And lvwResolut.Items.Count = 0 Then _
            e.Item.Checked = False : ToolTipHelp.Show(IIf(bLge, "Musíte přidat rozlišení v nastavení Screen.", _
                "You have to add resolutions in Screen setting."), _
                lvwMenu, New System.Drawing.Point(21, 53), 2000)
    End Sub

#End Region

#Region "Email" '============================

    Private Sub saveEmail()
        drOpt.server = txtHost.Text
        ' A placeholder address, or any text without "@", is replaced by getSenderEmail(). IIf
        ' evaluates both branches, so getSenderEmail() is called even when the typed address is
        ' kept.
        drOpt.email = IIf(txtEmail.Text = "name@domain.com" Or Not (txtEmail.Text.Contains("@")), _
            getSenderEmail(), txtEmail.Text)
        drOpt.username = txtUsername.Text
        ' loadEmail puts the stored, already encrypted string into the box. An untouched field
        ' therefore equals the stored value and is not encrypted a second time; only newly typed
        ' text gets encrypted.
        If drOpt.password <> txtPassword.Text Then
            Dim StrEncrypt As New StringEncryption("")
            drOpt.password = StrEncrypt.Encrypt(txtPassword.Text)
        End If

    End Sub
    Private Sub loadEmail()
        txtHost.Text = drOpt.server
        ' When the stored email is null, the box keeps whatever text it already had.
        If Not (drOpt.IsemailNull) Then txtEmail.Text = drOpt.email
        txtUsername.Text = drOpt.username
        txtPassword.Text = drOpt.password

    End Sub

#End Region ' EMAIL

#Region "Hotkey" '======================

    Private Sub saveHotkey()
        ' Each label's Tag holds the key data as an integer, set by loadHotkey or
        ' lstHotkey_KeyDown; 0 means no hotkey.
        drOpt.alarmkey = lblAlarmKey.Tag
        drOpt.calckey = lblCalcKey.Tag
        drOpt.startkey = lblStartKey.Tag
    End Sub
    Private Function activateHotkey() As Boolean
        ' A non-empty result means some hotkeys failed. The digits 2, 3 and 4 in it mark the
        ' alarm, calculator and start keys: those labels turn red and tab 3 is selected. An empty
        ' result returns True.
        Dim MsgHK As String = frmMain.doHotKeys(True, False)
        If MsgHK <> "" Then
            tabcon.SelectedIndex = 3
            If MsgHK.Contains("2") Then lblAlarmKey.ForeColor = Color.Red
            If MsgHK.Contains("3") Then lblCalcKey.ForeColor = Color.Red
            If MsgHK.Contains("4") Then lblStartKey.ForeColor = Color.Red
            Return False
        Else : Return True
        End If
    End Function
    Private Sub loadHotkey()
        lblAlarmKey.Tag = drOpt.alarmkey
        lblAlarmKey.Text = KeyDataToString(drOpt.alarmkey)
        lblCalcKey.Tag = drOpt.calckey
        lblCalcKey.Text = KeyDataToString(drOpt.calckey)
        lblStartKey.Tag = drOpt.startkey
        lblStartKey.Text = KeyDataToString(drOpt.startkey)

        ' activateHotkey's return value is ignored here; it is called for its effect of marking
        ' failing labels red. It sits between two identical doHotKeys(False, True) calls.
        frmMain.doHotKeys(False, True)
        activateHotkey()
        frmMain.doHotKeys(False, True)
    End Sub
    Private Sub lstHotkey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAlarmKey.KeyDown, lstCalcKey.KeyDown, lstStartKey.KeyDown

        Dim lst As ListBox = CType(sender, ListBox)
        Dim KeysConv As New KeysConverter
        Dim strKeyName As String
        Dim intKeyNum As Integer

        ' Backspace clears the hotkey, storing "NONE" and 0.
        If e.KeyData = Keys.Back Then
            strKeyName = "NONE" : intKeyNum = 0
        Else
            ' A hotkey must include Ctrl, Alt or Shift. A bare letter is ignored.
            If (e.Control = False And e.Alt = False And e.Shift = False) Then Exit Sub

            ' 16, 17 and 18 are the Shift, Control and Alt key codes. Pressing a modifier alone is
            ' ignored, so the label waits for the full combination. For example, Ctrl+Shift+F2
            ' stores Keys.Control Or Keys.Shift Or Keys.F2.
            If e.KeyValue = 17 Or e.KeyValue = 18 Or e.KeyValue = 16 Then Exit Sub

            strKeyName = KeyDataToString(e.KeyData)
            intKeyNum = e.KeyData
        End If

        ' The list box Tags 1, 2 and 3 select the alarm, calculator and start labels; the codes in
        ' activateHotkey's message are 2 to 4 instead. DimGray clears any red marking left by
        ' activateHotkey.
        Select Case CInt(lst.Tag)
            Case 1
                lblAlarmKey.ForeColor = Color.DimGray
                lblAlarmKey.Text = strKeyName
                lblAlarmKey.Tag = intKeyNum
            Case 2
                lblCalcKey.ForeColor = Color.DimGray
                lblCalcKey.Text = strKeyName
                lblCalcKey.Tag = intKeyNum
            Case 3
                lblStartKey.ForeColor = Color.DimGray
                lblStartKey.Text = strKeyName
                lblStartKey.Tag = intKeyNum
        End Select

    End Sub
    Private Sub lstHotkey_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAlarmKey.MouseEnter, lstCalcKey.MouseEnter, lstStartKey.MouseEnter
        ' Hovering gives the list box focus, so a key combination can be captured without clicking
        ' first.
        Dim lbx As ListBox = sender
        lbx.Focus()
    End Sub
#End Region ' HOTKEY

#Region "Import&Export"

    Private Sub saveImport()
        drOpt.itemactivation = cbxActivation.SelectedIndex
        ' The chosen activation mode is stored and then applied at once to every list view on
        ' frmMain.
        frmMain.setAllListView("activation", drOpt.itemactivation)
    End Sub

    ''' <summary>
    ''' Copies the user's menu file into the chosen folder under the same upper-cased name. The copy
    ''' is refused when a file of that name already exists, and the button is disabled after one
    ''' export.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnExport.Click

        Dim fbdExport As New FolderBrowserDialog

        With fbdExport
            .Description = IIf(bLge, "Vyberte adresář pro vyexportování menu SeltaVik", _
          "Select folder to export SeltaVik menu")

            .SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
            .ShowNewFolderButton = False
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim exportName As String = .SelectedPath & "\" _
                & UCase(User) & "progs.sxml"

            If IsFile(exportName) Then _
                MessageBox.Show(IIf(bLge, "Ve vybrané složce již soubor existuje.", _
                "In selected folder file already exists."), "SeltaVik menu export", MessageBoxButtons.OK, _
                MessageBoxIcon.Information) : Exit Sub

            FileCopy(datCesta & UCase(User) & "progs.sxml", exportName)
            btnExport.Enabled = False
        End With
    End Sub
    Private Sub loadImport()
        cboImport.Items.Clear()
        With cboImport.Items
            ' Each entry starts with " N.  ", and btnImport_Click reads N from it. Options 1 and 3
            ' to 6 are offered only when frmMain has no column with the name that the matching
            ' import creates; option 2 is always offered.
            If Not (frmMain.columnExists("SeltaVik", "", "")) Then _
                .Add(" 1.  " & IIf(bLge, "Ze staré verze programu", "From old version of program") _
             & " SeltaVik")
            .Add(" 2.  " & IIf(bLge, "Ze současné verze programu", _
             "From current version of program") _
                & " SeltaVik")
            If Not (frmMain.columnExists("Desktop", "", "")) Then _
                .Add(" 3.  " & IIf(bLge, "Z plochy (bez podadresářů)", "From desktop (without subdirs)"))
            If Not (frmMain.columnExists("Quicklaunch", "", "")) Then _
                .Add(" 4.  " & IIf(bLge, "Z panelu snadného spuštění", "From Windows quicklaunch panel"))
            If Not (frmMain.columnExists("Instaled", "", "")) Then _
                .Add(" 5.  " & IIf(bLge, "Z registru klíče Uninstall", "From register of key Uninstall"))
            If Not (frmMain.columnExists("Wincmd", "", "")) Then _
                .Add(" 6.  " & IIf(bLge, "Z tlačítkové lišty TotalCommanderu", "From ButtonBar from TotalCommander"))
        End With
        btnImport.Enabled = False
        ' Export is possible only when the user's menu file exists, checked at the same path
        ' btnExport_Click copies from.
        btnExport.Enabled = IsFile(datCesta & UCase(User) & "progs.sxml")
        cbxActivation.SelectedIndex = drOpt.itemactivation

    End Sub
    Private Sub cboImport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            cboImport.SelectedIndexChanged
        If cboImport.SelectedIndex > -1 Then btnImport.Enabled = True
    End Sub
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        btnImport.Enabled = False
        Dim ImpOK As Boolean
        ' Character 1 is the option digit that follows the leading space, e.g. " 3.  From desktop"
        ' gives "3".
        Select Case cboImport.Text.Substring(1, 1)
            Case "1"
                ImpOK = ImportOLDzjs()
            Case "2"
                ImpOK = ImportNEWzjs()
            Case "3"
                ImpOK = ImportDesktop()
            Case "4"
                ImpOK = ImportPanel()
            Case "5"
                ImpOK = ImportInstaled()
            Case "6"
                ImpOK = ImportWincmd()
        End Select
        ' A successful import removes its entry, so the same source is not offered again. For
        ' option 2 the list has just been rebuilt by loadImport with " 2." reselected, so that
        ' entry is the one removed. A cancelled dialog returns False and keeps the entry.
        If ImpOK Then cboImport.Items.RemoveAt(cboImport.SelectedIndex)
    End Sub
    Private Sub startImport(ByVal arrFiles As ArrayList, ByVal ColumnName As String, _
            Optional ByVal sIcon As String = "favourites")

        ' Help.Column stays True while the column is built. timImport restores it from MemHelp
        ' afterwards.
        Help.Column = True
        ' An empty list gives an upper bound of -1, which makes a zero-length array.
        Dim varFiles(arrFiles.Count - 1) As String
        arrFiles.CopyTo(varFiles, 0)

        With frmMain
            .ShowProgs(10, 10)
            ' DoEvents lets frmMain repaint after ShowProgs, before the column and its items are
            ' created.
            Application.DoEvents()
            .addItems(.createColumn(ColumnName, sIcon, True, False, -1296), varFiles)
        End With
        frmMain.countLVWheight()
        timImport.Enabled = True
    End Sub
    Private Sub timImport_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timImport.Tick
        ' A one-shot tick: the timer disables itself, brings this form back to the front and
        ' restores the help setting.
        timImport.Enabled = False
        Activate() : Help.Column = MemHelp
    End Sub
    Private Function ImportOLDzjs() As Boolean
        Dim FilePath As String = appCesta & "SeltaVik.ini"

        ' The INI file is taken from the application folder; if it is not there, the user is asked
        ' to locate it.
        If Not (IsFile(FilePath)) Then
            Dim ofdOptions As New OpenFileDialog
            ofdOptions.Filter = "INItialization file (SeltaVik.ini)|SeltaVik.ini"
            ofdOptions.Title = IIf(bLge, "Najděte", "Find") _
           & " SeltaVik.ini"
            ofdOptions.CheckFileExists = True

            If ofdOptions.ShowDialog <> DialogResult.OK Then Return False
            FilePath = ofdOptions.FileName
        End If

        Dim arrFiles As New ArrayList
        Dim result As String = New [String](ChrW(0), 255)
        ' Passing Nothing as the key returns every key name in the section, each ended by a null
        ' character, within the 255-character buffer. Splitting on nulls and skipping empty parts
        ' leaves just the names; each value is then cut to the returned length i.
        Dim i As Integer = GetPrivateProfileString("Program", Nothing, "", result, 255, FilePath)
        For Each Key As String In result.Split(ChrW(0))
            If Key <> "" Then
                Dim result2 As String = New [String](ChrW(0), 255)
                i = GetPrivateProfileString("Program", Key, "", result2, 255, FilePath)
                arrFiles.Add(Strings.Left(result2, i))
            End If
        Next

        startImport(arrFiles, "SeltaVik")
        Return True
    End Function
    Private Function ImportNEWzjs() As Boolean

        ' User is not upper-cased here, unlike in export; the LCase comparison below makes the
        ' case irrelevant.
        Dim xmlName As String = datCesta & User & "progs.sxml"

        Dim ofdOptions As New OpenFileDialog
        With ofdOptions
            .Filter = "eXtensible Markup Language (*progs.sxml)|*progs.sxml"
            .Title = IIf(bLge, "Najděte", "Find") _
                & " USERprogs.xml"
            .CheckFileExists = True
            If .ShowDialog <> DialogResult.OK Then Return False

            ' Importing the user's own menu file into itself is refused.
            If LCase(.FileName) = LCase(xmlName) Then _
                MessageBox.Show(IIf(bLge, "Do tohoto souboru se bude importovat.", _
                "You have selected target file."), "SeltaVik menu export", MessageBoxButtons.OK, _
                MessageBoxIcon.Warning) : Return False

            frmMain.ShowProgs(10, 10)
            Application.DoEvents()

            Dim setProg As New setProgs

            setProg.ReadXml(.FileName)

            For Each trRow As setProgs.tableThemeRow In setProg.tableTheme.Rows
                ' A theme that already exists in modStart.setProg is skipped as a whole, including
                ' all of its items.
                If IsNothing(modStart.setProg.tableTheme.FindBytheme(trRow.theme)) Then
                    Dim frmColumn As ListView = frmMain.createColumn(trRow.theme, trRow.icon, _
                        trRow.color, trRow.hidden, -1296)
                    Dim Rows() As System.Data.DataRow, trpRow As setProgs.tableProgsRow, m1 As Integer

                    Rows = trRow.GetChildRows("tableTheme_tableProgs")
                    For m1 = 0 To Rows.Length - 1
                        trpRow = Rows(m1)

                        ' Within a new theme, items whose name and path already exist on frmMain
                        ' are not added again.
                        If Not (frmMain.itemExists(trpRow.name, "", trpRow.path, "")) Then
                            frmMain.createItem(trpRow.name, frmColumn, trpRow.path, _
                                trpRow.hidden, trpRow.highlight, trpRow.resolution)
                        End If
                    Next
                End If
            Next
        End With

        frmMain.countLVWheight()
        timImport.Enabled = True

        ' The combo is rebuilt and " 2." reselected, so btnImport_Click removes that entry after
        ' this returns True.
        loadImport()
        cboImport.SelectedIndex = cboImport.FindString(" 2.")
        Return True
    End Function
    Private Function ImportDesktop() As Boolean
        Dim dirName As String = My.Computer.FileSystem.SpecialDirectories.Desktop
        Dim arrFiles As ArrayList = alGetFiles(dirName, False, "*.*", "")


        ' When WinNum is below 6, the shared desktop folder under Documents and Settings is added,
        ' on the same drive letter as the user's desktop.
        If WinNum < 6 Then
            Dim dirName2 As String = dirName.Substring(0, 1) & ":\Documents and Settings\All Users\" _
                & GetName(dirName, True)
            arrFiles.AddRange(alGetFiles(dirName2, False, "*.*", ""))

        End If
        startImport(arrFiles, "Desktop")
        Return True
    End Function
    Private Function ImportPanel() As Boolean
        Dim dirName As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch"
        ' Only .lnk shortcuts are taken from the Quick Launch folder.
        Dim arrFiles As ArrayList = alGetFiles(dirName, False, "*.lnk", "")

        startImport(arrFiles, "Quicklaunch")
        Return True
    End Function
    Private Function ImportInstaled() As Boolean
        Dim arrFiles As New ArrayList
        ' Both the native and the Wow6432Node Uninstall keys are read, and their results are
        ' appended into one list.
        arrFiles.AddRange(alUninstFiles("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"))

        arrFiles.AddRange(alUninstFiles("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"))

        startImport(arrFiles, "Instaled")
        Return True

    End Function
    Private Function alUninstFiles(ByVal RegUninst As String) As ArrayList

        Dim valueUninst As String
        Dim arrFiles As New ArrayList
        ' For each Uninstall subkey the DisplayIcon value is read and stripped of quotation marks.
        ' It is kept only when it names an existing file, so entries without a usable icon path
        ' are dropped.
        Dim keys As String() = clsNGSRegistry.QueryRegKeys(4, RegUninst)
        For Each valueUninst In keys

            Dim value As String = clsNGSRegistry.QueryRegValue(4, RegUninst & "\" & valueUninst, "DisplayIcon", "")

            value = StringRemoveQuotationMarks(value)
            If IsFile(value) Then arrFiles.Add(value)

        Next

        Return arrFiles
    End Function
    Private Function ImportWincmd() As Boolean
        Dim FilePath As String = "C:\Program Files\wincmd\Default.bar"

        ' The fixed default path is tried first; otherwise the user is asked to locate
        ' Default.bar.
        If Not (IsFile(FilePath)) Then
            Dim ofdOptions As New OpenFileDialog
            ofdOptions.Filter = "Wincmd ButtonBar (Default.bar)|Default.bar"
            ofdOptions.Title = IIf(bLge, "Najděte", "Find") _
           & " Default.bar"
            ofdOptions.CheckFileExists = True

            If ofdOptions.ShowDialog <> DialogResult.OK Then Return False
            FilePath = ofdOptions.FileName
        End If

        Dim arrFiles As New ArrayList
        Dim result As String = New [String](ChrW(0), 255)
        ' When Buttoncount is missing, the default "0" comes back with i = 1, so ButtonCount is 0
        ' and the loop does not run.
        Dim i As Integer = GetPrivateProfileString("Buttonbar", "Buttoncount", "0", result, 255, FilePath)
        Dim ButtonCount As Integer = Strings.Left(result, i)
        For iButton As Integer = 1 To ButtonCount
            result = New [String](ChrW(0), 255)
            ' Keys button1 to buttonN are read in order; an empty value is still added as an empty
            ' string.
            i = GetPrivateProfileString("Buttonbar", "button" & iButton, "", result, 255, FilePath)
            arrFiles.Add(Strings.Left(result, i))
        Next

        startImport(arrFiles, "Wincmd")
        Return True
    End Function

#End Region

#Region "FTP"
    Private Sub loadFTP()
        Dim StrEncrypt As New StringEncryption("")
        ' A null or empty server shows the placeholder host. The path below then defaults to the
        ' shown host followed by "/".
        If drOpt.IsftpServerNull Then
            txtFTP.Text = "ftp.server.cz"
        Else
            If drOpt.ftpServer = "" Then
                txtFTP.Text = "ftp.server.cz"
            Else : txtFTP.Text = drOpt.ftpServer
            End If
        End If
        If drOpt.IsftpUserNull Then
            txtUser.Text = ""
        Else : txtUser.Text = drOpt.ftpUser
        End If
        If drOpt.IsftpPassNull Then
            mtbPass.Text = ""
        Else : mtbPass.Text = StrEncrypt.Decrypt(drOpt.ftpPass)
        End If
        If drOpt.IsftpTypeNull Then
            cboType.SelectedIndex = 0
        Else : cboType.SelectedIndex = drOpt.ftpType
        End If
        ' When WinNum is above 5, the type is forced to index 0 and locked, overriding the stored
        ' value.
        If WinNum > 5 Then cboType.SelectedIndex = 0 : cboType.Enabled = False
        If drOpt.IsftpPortNull Then
            nudFTPport.Value = 21
        Else : nudFTPport.Value = drOpt.ftpPort
        End If
        If drOpt.IsftpPathNull Then
            txtFTPpath.Text = txtFTP.Text & "/"
        Else
            If drOpt.ftpPath = "" Then
                txtFTPpath.Text = txtFTP.Text & "/"
            Else : txtFTPpath.Text = drOpt.ftpPath
            End If
        End If
        If drOpt.IsftpEncryptNull Then
            mtbEncrypt.Text = ""
        Else : mtbEncrypt.Text = StrEncrypt.Decrypt(drOpt.ftpEncrypt)
        End If


    End Sub
    ''' <summary>
    ''' Keeps the path's host part in step with the server box. For example, server
    ''' "ftp.example.org" and path "old.host/www/" give "ftp.example.org/www/". A path with no "/"
    ''' or starting with "/" is left unchanged.
    ''' </summary>
    Private Sub txtFTP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFTP.LostFocus
        If txtFTP.Text = "" Then Exit Sub
        txtFTPpath.Text = txtFTPpath.Text.Replace("\", "/")
        Dim x As Integer = txtFTPpath.Text.IndexOf("/")
        If x > 0 Then
            Dim y As String = txtFTPpath.Text.Substring(x, (txtFTPpath.Text.Length - x))
            txtFTPpath.Text = txtFTP.Text & y
        End If
        ' The user name is filled with the text after the server's first dot, e.g.
        ' "ftp.example.org" gives "example.org". It overwrites any typed user name.
        x = txtFTP.Text.IndexOf(".")
        If x > 0 And txtFTP.Text.Length > x + 1 Then txtUser.Text = txtFTP.Text.Substring(x + 1, (txtFTP.Text.Length - x - 1))
    End Sub
    Private Sub saveFTP()

        ' While no server is stored (null or empty), nothing is saved unless FTPtested is True.
        ' Once a server is stored, every save goes through.
        If drOpt.IsftpServerNull Then
            If Not (FTPtested) Then Exit Sub
        ElseIf drOpt.ftpServer = "" And Not (FTPtested) Then
            Exit Sub
        End If
        Dim StrEncrypt As New StringEncryption("")
        drOpt.ftpServer = txtFTP.Text
        drOpt.ftpUser = txtUser.Text
        drOpt.ftpPass = StrEncrypt.Encrypt(mtbPass.Text)
        drOpt.ftpType = cboType.SelectedIndex
        drOpt.ftpPort = nudFTPport.Value
        ' Backslashes are converted in the textbox too, so the screen shows the same path that is
        ' stored.
        txtFTPpath.Text = txtFTPpath.Text.Replace("\", "/")
        drOpt.ftpPath = txtFTPpath.Text
        drOpt.ftpEncrypt = StrEncrypt.Encrypt(mtbEncrypt.Text)

    End Sub

#End Region
End Class
