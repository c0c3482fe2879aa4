''' <summary>
''' The tray program: the bulbs in the system tray with their menu, and this window, the SeltaVik
''' menu, which holds one ListView ("column") a theme of the user's programs, side by side. The
''' window starts hidden and shows when a bulb is clicked, from the menu or by the start hotkey.
''' </summary>
Public Class frmMain

    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

    ''' <summary>
    ''' Each column is ColumnWidth pixels wide (its header 4 less, 156), and every row, header
    ''' included, is RowHeight high; countLVWheight sizes the window from these.
    ''' </summary>
    Private Const ColumnWidth As Integer = 160
    Private Const RowHeight As Integer = 18
    ''' <summary>
    ''' One screen-mode helper serves both item launches and the Screen menu.
    ''' </summary>
    Private ReadOnly cScreen As New clsScreenRes
    ''' <summary>
    ''' Columns in creation order, which is also their left-to-right order in countLVWheight; each
    ''' ListView's Tag holds its theme row.
    ''' </summary>
    Private ReadOnly lvwColumns As New List(Of ListView)
    ''' <summary>
    ''' False until the menu is asked for, so the first show at the start is hidden again.
    ''' </summary>
    Private bVisible As Boolean
    ''' <summary>
    ''' Set only by Exit, so that FormClosing lets the window actually close.
    ''' </summary>
    Private bExit As Boolean

#Region " START "

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' bLge is set first because every text set below depends on it.
        bLge = GetLanguage()
        With Environment.OSVersion.Version
            WinNum = .Major
            ' Major below 5 gives "me" for minor 90 or more and "98" otherwise; 5.0 gives "2000"
            ' and other 5.x "xp"; 6.0 gives "vista"; any other version, such as 6.1, gives "7".
            WinName = If(.Major < 5, If(.Minor >= 90, "me", "98"), If(.Major = 5, If(.Minor = 0, "2000", "xp"), If(.Major = 6 And .Minor = 0, "vista", "7")))
        End With
        With FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location)
            ' Packs the file version into one number, e.g. 2.3.4 gives 2*100 + 3*10 + 4 = 234.
            appVersion = .FileMajorPart * 100 + .FileMinorPart * 10 + .FileBuildPart
        End With
        If IsFile(iniCesta & "options.xml") Then setOpt.ReadXml(iniCesta & "options.xml")
        ' Options are kept per user; a missing row is created with the table's defaults and
        ' reaches disk only when options.xml is next written.
        drOpt = setOpt.tabOptions.FindByuser(User)
        If drOpt Is Nothing Then
            drOpt = setOpt.tabOptions.NewtabOptionsRow
            drOpt.user = User
            setOpt.tabOptions.AddtabOptionsRow(drOpt)
        End If
        Help.Show = drOpt.firsthelp
        ShutdownComboBox.Items.Clear()
        ShutdownComboBox.Items.AddRange(If(bLge, _
            New Object() {"Vypnout systém", "Uspat systém", "Hibernovat systém", "Restartovat systém", "Odhlásit uživatele"}, _
            New Object() {"Shutdown system", "Suspend system", "Hibernate system", "Restart system", "Log off user"}))
        smiAlarmClock.Text = If(bLge, "Budík", "Alarm clock")
        smiCalculator.Text = If(bLge, "Kalkulačka", "Calculator")
        smiPrograms.Text = "SeltaVik menu"
        smiSynchronize.Text = If(bLge, "Synchronizace souborů", "Synchronize files")
        smiScreen.Text = If(bLge, "Rozlišení obrazovky", "Screen resolution")
        smiEndProgram.Text = If(bLge, "Ukončit program", "End program")
        smiOptions.Text = If(bLge, "Nastavení", "Options")
        smiExit.Text = If(bLge, "Konec", "Exit")
        ' The first bulb is always shown; bulbs set to 2 adds the second and 3 adds the third as
        ' well.
        SysTray2.Visible = drOpt.bulbs > 1
        SysTray3.Visible = drOpt.bulbs > 2
        smiAlarmClock.Visible = drOpt.alarmclock
        smiCalculator.Visible = drOpt.calculator
        smiPrograms.Visible = drOpt.seltavik
        smiSynchronize.Visible = drOpt.ftpMenu
        smiScreen.Visible = drOpt.resolution
        smiEndProgram.Visible = drOpt.endprogram
        smiShutdownSystem.Visible = drOpt.shutdownsystem
        sdSetText()
        loadScreen()
        proLoadProgs()
        ' Only registers here; nothing is registered yet, so there is nothing to unregister.
        doHotKeys(True, False)
        ' "Clean Temp folder next start once": the option is cleared as ClearTemp starts.
        If drOpt.cleantemp Then
            ' Written to disk at once, before the launch, so the next start sees the option
            ' cleared even if the program ends without SaveSetting.
            drOpt.cleantemp = False
            setOpt.WriteXml(iniCesta & "options.xml")
            If IsFile(appCesta & "ClearTemp.exe") Then LaunchProcess(appCesta & "ClearTemp.exe")
        End If
        ' "Autosynchronization when SeltaVik starts".
        For Each trSynch As setProgs.tableSynchRow In setProg.tableSynch
            If trSynch._auto Then
                frmSynch.Autosynch = True
                frmSynch.Show()
                Exit For
            End If
        Next
        ' The help flag makes the tip appear only while it is still unset.
        If Not Help.SysTray Then
            SysTray.ShowBalloonTip(5000, "SeltaVik", If(bLge, "Klikněte na žárovku a otevře se SeltaVik menu.", "Click the bulb to open the SeltaVik menu."), ToolTipIcon.Info)
            Help.SysTray = True
        End If
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The first Shown comes while bVisible is still False, so the window starts hidden;
        ' ShowProgs sets it before showing.
        If Not bVisible Then Hide()
    End Sub

    ''' <summary>
    ''' The DefaultLanguage value of SeltaVik's uninstall key decides ("Czech" is Czech, any other
    ''' text English); without it the system's language does.
    ''' </summary>
    Private Function GetLanguage() As Boolean
        ' Root 4 reads LocalMachine; QueryRegValue gives "" for a missing key or value, which
        ' falls through to the system language.
        Dim sLge As String = clsNGSRegistry.QueryRegValue(4, "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\SeltaVik", "DefaultLanguage")
        If sLge <> "" Then Return sLge = "Czech"
        Dim sLocale As String = New String(Chr(0), 256)
        Dim ret As Integer = GetLocaleInfo(&H400, &H1001, sLocale, Len(sLocale))
        ' The returned count includes the terminating null, so ret - 1 characters are compared; a
        ' failed call returns 0 and gives English.
        Return ret > 0 AndAlso Strings.Left(sLocale, ret - 1) = "Czech"
    End Function

#End Region

#Region " MENU WINDOW "

    Public Sub ShowProgs(ByVal x As Integer, ByVal y As Integer)
        ' Sizing comes first so that Width and Height are right before the window is placed and
        ' shown.
        countLVWheight()
        bVisible = True
        Location = New Point(x, y)
        Show()
        Activate()
        ' The Count check keeps lvwColumns(0) from being read when there are no columns.
        If Not Help.Column And lvwColumns.Count > 0 Then
            ToolTipHelp.IsBalloon = True
            ToolTipHelp.Show(If(bLge, "Program spustíte aktivací jeho položky.", "Activate an item to launch its program."), lvwColumns(0), 20, 20, 5000)
            Help.Column = True
        End If
    End Sub

    Private Sub ShowAtCursor()
        countLVWheight()
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Clamps the cursor point so the whole window stays in the working area, e.g. area 0 to
        ' 1920 wide, window 320 wide, cursor at x 1800: Min(1800, 1600) = 1600.
        ShowProgs(Math.Max(area.Left, Math.Min(Cursor.Position.X, area.Right - Width)), Math.Max(area.Top, Math.Min(Cursor.Position.Y, area.Bottom - Height)))
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is turned into a hide; Exit (bExit) and other reasons, such as
        ' a system shutdown, let the form close.
        If bExit Or e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        bVisible = False
        Hide()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Only the start hotkey (slot 3) is handled here; the zero check keeps an unregistered
        ' slot from matching a wParam of 0.
        If m.Msg = NativeMethods.WM_HOTKEY AndAlso AtomIds(3) <> 0 AndAlso m.WParam.ToInt32 = AtomIds(3) Then ShowAtCursor()
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Reloads the user's menu from its file and rebuilds the columns, dropping what was not saved.
    ''' </summary>
    Public Sub proLoadProgs()
        ' Old columns are removed and disposed first, since their Tags point at rows that
        ' setProg.Clear drops.
        For Each lvw As ListView In lvwColumns
            Controls.Remove(lvw)
            lvw.Dispose()
        Next
        lvwColumns.Clear()
        setProg.Clear()
        If IsFile(datCesta & UCase(User) & "progs.sxml") Then setProg.ReadXml(datCesta & UCase(User) & "progs.sxml")
        ' Accepting the loaded rows means HasChanges in SaveSetting reports only edits made after
        ' this load.
        setProg.AcceptChanges()
        For Each trRow As setProgs.tableThemeRow In setProg.tableTheme
            Dim lvw As ListView = newColumn(trRow)
            ' Programs belong to a theme through the tableTheme_tableProgs relation, so each lands
            ' in its theme's column.
            For Each trpRow As setProgs.tableProgsRow In trRow.GetChildRows("tableTheme_tableProgs")
                newItem(lvw, trpRow)
            Next
        Next
        countLVWheight()
    End Sub

    Public Function createColumn(ByVal theme As String, ByVal icon As String, ByVal color As Boolean, ByVal hidden As Boolean, ByVal backColor As Integer) As ListView
        Dim trRow As setProgs.tableThemeRow = setProg.tableTheme.FindBytheme(theme)
        ' A theme that exists keeps its stored icon, color and backColor; the arguments are used
        ' only for a new row.
        If trRow Is Nothing Then trRow = setProg.tableTheme.AddtableThemeRow(theme, icon, color, hidden, backColor)
        For Each lvw As ListView In lvwColumns
            ' Rows are compared by reference through Tag, so an existing column is reused rather
            ' than duplicated.
            If lvw.Tag Is trRow Then Return lvw
        Next
        Return newColumn(trRow)
    End Function

    Private Function newColumn(ByVal trRow As setProgs.tableThemeRow) As ListView
        Dim lvw As New ListView
        With lvw
            .Tag = trRow
            .View = View.Details
            .HeaderStyle = ColumnHeaderStyle.Nonclickable
            .Columns.Add(trRow.theme, ColumnWidth - 4)
            .SmallImageList = imgIcons
            .FullRowSelect = True
            .MultiSelect = False
            ' Without scrolling, countLVWheight must make each column tall enough for all its
            ' items.
            .Scrollable = False
            .ShowItemToolTips = True
            .Visible = Not trRow.hidden
            If trRow.color Then .BackColor = Color.FromArgb(trRow.backcolor)
            ' Uses the same index mapping as setAllListView, so new columns match the current
            ' option.
            .Activation = ActivationOf(drOpt.itemactivation)
        End With
        AddHandler lvw.ItemActivate, AddressOf lvw_ItemActivate
        lvwColumns.Add(lvw)
        Controls.Add(lvw)
        Return lvw
    End Function

    Public Sub createItem(ByVal name As String, ByVal column As ListView, ByVal path As String, ByVal hidden As Boolean, ByVal highlight As Boolean, ByVal resolution As String)
        ' The row is stored with the column's theme row as parent even when hidden, though newItem
        ' then shows nothing.
        newItem(column, setProg.tableProgs.AddtableProgsRow(name, path, hidden, highlight, resolution, CType(column.Tag, setProgs.tableThemeRow)))
    End Sub

    ''' <summary>
    ''' Shows a program in its column with the icon of its file; hidden programs are not shown.
    ''' </summary>
    Private Sub newItem(ByVal column As ListView, ByVal trpRow As setProgs.tableProgsRow)
        If trpRow.hidden Then Exit Sub
        ' Icons are cached by the exact path string, so programs with the same path share one
        ' image, and a failed extraction gives the missing16 icon.
        If Not imgIcons.Images.ContainsKey(trpRow.path) Then
            Dim ico As Icon = Nothing
            Try
                ico = Icon.ExtractAssociatedIcon(StringRemoveQuotationMarks(trpRow.path))
            Catch
            End Try
            imgIcons.Images.Add(trpRow.path, If(ico, My.Resources.missing16))
        End If
        Dim lvwItem As ListViewItem = column.Items.Add(trpRow.name, trpRow.path)
        lvwItem.Tag = trpRow
        lvwItem.ToolTipText = trpRow.path
        If trpRow.highlight Then lvwItem.Font = New Font(column.Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Adds each file to the column, named without its extension, unless the column has it.
    ''' </summary>
    Public Sub addItems(ByVal column As ListView, ByVal files As String())
        Dim theme As String = CType(column.Tag, setProgs.tableThemeRow).theme
        For Each sFile As String In files
            ' Empty entries are skipped; a file whose name and path already exist in this theme,
            ' case aside, is not added again.
            If sFile = "" Then Continue For
            Dim sName As String = GetName(sFile)
            If sName.Contains(".") Then sName = GetName(sFile, False)
            If Not itemExists(sName, theme, sFile, "") Then createItem(sName, column, sFile, False, False, "")
        Next
    End Sub

    ''' <summary>
    ''' True when the theme has a column; icon and backColor are compared unless "".
    ''' </summary>
    Public Function columnExists(ByVal theme As String, ByVal icon As String, ByVal backColor As String) As Boolean
        Dim trRow As setProgs.tableThemeRow = setProg.tableTheme.FindBytheme(theme)
        If trRow Is Nothing Then Return False
        ' backColor is compared as the decimal text of the stored integer, e.g. a backcolor of -1
        ' matches "-1".
        Return (icon = "" Or trRow.icon = icon) And (backColor = "" Or CStr(trRow.backcolor) = backColor)
    End Function

    ''' <summary>
    ''' True when a program matches every part that is not "": name and path without regard to case.
    ''' </summary>
    Public Function itemExists(ByVal name As String, ByVal theme As String, ByVal path As String, ByVal resolution As String) As Boolean
        For Each trpRow As setProgs.tableProgsRow In setProg.tableProgs
            ' Theme and resolution are compared with case; passing "" for all four matches any row
            ' at all.
            If (name = "" Or LCase(trpRow.name) = LCase(name)) And (theme = "" Or trpRow("theme") = theme) And _
               (path = "" Or LCase(trpRow.path) = LCase(path)) And (resolution = "" Or trpRow.resolution = resolution) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Sizes each shown column to its items, side by side, and the window to them.
    ''' </summary>
    Public Sub countLVWheight()
        Dim iLeft, iHeight As Integer
        For Each lvw As ListView In lvwColumns
            ' Hidden columns are skipped and take no space, so the shown ones stay adjacent.
            If CType(lvw.Tag, setProgs.tableThemeRow).hidden Then Continue For
            ' Header plus one row per item, plus 6: three items give 18 + 6 + 3*18 = 78.
            lvw.SetBounds(iLeft, 0, ColumnWidth, RowHeight + 6 + RowHeight * lvw.Items.Count)
            iHeight = Math.Max(iHeight, lvw.Height)
            iLeft += ColumnWidth
        Next
        ' With no shown column the window keeps one column's width and a header's height, 160 by
        ' 24.
        ClientSize = New Size(Math.Max(iLeft, ColumnWidth), Math.Max(iHeight, RowHeight + 6))
    End Sub

    Public Sub setAllListView(ByVal sProperty As String, ByVal iValue As Integer)
        ' Only "activation" is handled; any other name changes nothing.
        Select Case sProperty
            Case "activation"
                For Each lvw As ListView In lvwColumns
                    lvw.Activation = ActivationOf(iValue)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' 0 double click, 1 one click, 2 two clicks, as the options list them.
    ''' </summary>
    Private Function ActivationOf(ByVal iValue As Integer) As ItemActivation
        ' The value is used directly as an index into the three modes.
        Return {ItemActivation.Standard, ItemActivation.OneClick, ItemActivation.TwoClick}(iValue)
    End Function

    ''' <summary>
    ''' Launches the item's program, after changing to the item's screen mode when it has one.
    ''' </summary>
    Private Sub lvw_ItemActivate(ByVal sender As Object, ByVal e As EventArgs)
        Dim lvw As ListView = CType(sender, ListView)
        If lvw.SelectedItems.Count = 0 Then Exit Sub
        Dim trpRow As setProgs.tableProgsRow = CType(lvw.SelectedItems(0).Tag, setProgs.tableProgsRow)
        ' The mode is set at 32 bits before the launch; the program is launched whether or not the
        ' change succeeded.
        If trpRow.resolution <> "" Then
            Dim res As Resolution = getRes(trpRow.resolution)
            cScreen.ChangeResolution(res.Width, res.Height, 32, res.Frequency)
        End If
        ' Hidden before the launch, and bVisible cleared so later shows follow the same path as
        ' the tray click.
        bVisible = False
        Hide()
        LaunchProcess(trpRow.path)
    End Sub

#End Region

#Region " TRAY "

    Private Sub SysTray_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SysTray.MouseClick, SysTray2.MouseClick, SysTray3.MouseClick
        ' All three bulbs share this handler; only the left button opens the menu window, and the
        ' right one is left to cmsTray.
        If e.Button = MouseButtons.Left Then ShowAtCursor()
    End Sub

    Private Sub cmsTray_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTray.Opening
        If Not Help.Menu Then
            SysTray.ShowBalloonTip(5000, "SeltaVik", If(bLge, "Položky menu si vyberete v Nastavení.", "Choose the items of this menu in Options."), ToolTipIcon.Info)
            Help.Menu = True
        End If
    End Sub

    Private Sub smiPrograms_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiPrograms.Click
        ShowAtCursor()
    End Sub

    Private Sub smiSynchronize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiSynchronize.Click
        frmSynch.Autosynch = False
        frmSynch.Show()
        frmSynch.Activate()
    End Sub

    ''' <summary>
    ''' Rebuilds the Screen menu from the options' resolutions ("WxHxF").
    ''' </summary>
    Public Sub loadScreen()
        smiScreen.DropDownItems.Clear()
        For Each trRez As setOptions.tabScreenRow In setOpt.tabScreen.Rows
            ' The item's text is the stored resolution string, which smiResolution_Click passes
            ' back to getRes.
            smiScreen.DropDownItems.Add(trRez.resolution, Nothing, AddressOf smiResolution_Click)
        Next
    End Sub

    Private Sub smiResolution_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim res As Resolution = getRes(CType(sender, ToolStripItem).Text)
        cScreen.ChangeResolution(res.Width, res.Height, 32, res.Frequency)
    End Sub

    Private Sub smiEndProgram_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiEndProgram.Click
        Dim frm As New frmProcess
        ' The dialog is modal, so ProcessID is read only after the user has closed the picker.
        frm.ShowDialog()
        EndProgram(frm)
    End Sub

    ''' <summary>
    ''' Ends the process that the picker returned, if any.
    ''' </summary>
    Friend Sub EndProgram(ByVal frm As frmProcess)
        ' A ProcessID of 0 means no process was chosen; a failed Kill is reported with the menu
        ' item's text as the caption.
        If frm.ProcessID = 0 Then Exit Sub
        Try
            Process.GetProcessById(frm.ProcessID).Kill()
        Catch ex As Exception
            MessageBox.Show(ex.Message, smiEndProgram.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub smiShutdownSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiShutdownSystem.Click
        sdPocitac(drOpt.shutdown)
    End Sub

    Private Sub smiOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiOptions.Click
        frmOptions.Show()
        frmOptions.Activate()
    End Sub

    Private Sub smiExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles smiExit.Click
        ' Settings are saved and the hotkeys released before Close, while the window handle is
        ' still valid.
        SaveSetting()
        doHotKeys(False, True)
        bExit = True
        SysTray.Visible = False
        SysTray2.Visible = False
        SysTray3.Visible = False
        Close()
    End Sub

#End Region

#Region " SETTINGS "

    Public Sub SaveSetting()
        setOpt.WriteXml(iniCesta & "options.xml")
        ' Options are always written; the programs file only when something changed, and accepting
        ' afterwards keeps the next save from rewriting it.
        If setProg.HasChanges Then
            setProg.WriteXml(datCesta & UCase(User) & "progs.sxml")
            setProg.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Registers or unregisters the alarm, calculator and start hotkeys (drOpt's Keys values, 0
    ''' for none) under the atoms kept in AtomIds(1) to (3). Returns "" when all went well, else
    ''' the digits 2, 3 or 4 of the alarm, calculator or start key that could not be registered.
    ''' </summary>
    Public Function doHotKeys(ByVal register As Boolean, ByVal unregister As Boolean) As String
        ' Element 0 is a placeholder, so i indexes both aKeys and AtomIds.
        Dim aKeys() As Integer = {0, drOpt.alarmkey, drOpt.calckey, drOpt.startkey}
        doHotKeys = ""
        For i As Integer = 1 To 3
            ' Unregistering runs before registering, so calling with both True re-registers the
            ' current keys; each atom is deleted and its slot zeroed.
            If unregister And AtomIds(i) <> 0 Then
                NativeMethods.UnregisterHotKey(Handle, AtomIds(i))
                NativeMethods.GlobalDeleteAtom(AtomIds(i))
                AtomIds(i) = 0
            End If
            If register And aKeys(i) <> 0 Then
                ' An atom is added only for an empty slot and kept for later registrations.
                If AtomIds(i) = 0 Then AtomIds(i) = NativeMethods.GlobalAddAtom("SeltaVikHotkey" & i)
                Dim iMod As Integer = If((aKeys(i) And Keys.Alt) <> 0, NativeMethods.HotkeyModifierFlags.MOD_ALT, 0) Or _
                    If((aKeys(i) And Keys.Control) <> 0, NativeMethods.HotkeyModifierFlags.MOD_CONTROL, 0) Or _
                    If((aKeys(i) And Keys.Shift) <> 0, NativeMethods.HotkeyModifierFlags.MOD_SHIFT, 0)
                ' Modifier bits are taken from the Keys value and the rest masked to the key code,
                ' e.g. Control+Alt+S registers S with MOD_ALT and MOD_CONTROL; failures append i +
                ' 1, so failed alarm and start keys give "24".
                If Not NativeMethods.RegisterHotKey(Handle, AtomIds(i), iMod, aKeys(i) And Keys.KeyCode) Then doHotKeys &= CStr(i + 1)
            End If
        Next
    End Function

#End Region

End Class
