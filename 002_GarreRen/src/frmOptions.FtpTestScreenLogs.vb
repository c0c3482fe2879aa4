' Holds the options-form handlers for testing FTP settings, managing a list of screen modes and
' showing start/end log history. The FTP test connects, walks the target path one folder at a time
' and sets FTPtested only when every step succeeds, with onoff locking the inputs meanwhile.
' Screen modes are kept as "WxHxF" strings in lvwResolut, sorted by ListViewItemComparer;
' loadScreen fills the list from setOpt.tabScreen and saveScreen writes it back and refreshes
' frmMain. loadLogs merges a raw log file into logs.xml, removing duplicate dates, and then lists
' the stored rows.
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' Cleared at the start so a failed or abandoned test never leaves an earlier success in
        ' place; it becomes True only after the connection and full folder walk succeed.
        FTPtested = False
        Dim aPath() As String
        Dim fTitle, fText As String
        fTitle = If(bLge, "Test připojení", "Connection test")
        ' Encryption has no field in this check, so it is the one setting that may stay blank.
        If (txtFTPpath.Text = "") Or (txtUser.Text = "") Or (mtbPass.Text = "") Or (txtFTP.Text = "") Then
            MessageBox.Show(If(bLge, "Žádná pole FTP nastavení nesmí zůstat prázdná kromě volitelného šifrování souborů.", "No fields of FTP setting may stay emty except optional file encryption."), fTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Backslashes are turned into slashes before splitting, so "a\b/c" gives the segments a, b
        ' and c.
        txtFTPpath.Text = txtFTPpath.Text.Replace("\", "/")
        aPath = Split(txtFTPpath.Text, "/")
        ' Inputs are locked before the connection attempt and unlocked on every exit path below,
        ' including the exception handler.
        onoff(False)
        Dim tFTP As New KFTP
        Try
            ' Combo index 1 selects Active mode; any other index uses Passive.
            If tFTP.ConnectToServer(txtFTP.Text, nudFTPport.Value, If(cboType.SelectedIndex = 1, KFTP.ConnectionModes.Active, KFTP.ConnectionModes.Passive), txtUser.Text, mtbPass.Text) Then
                For Each sFolder As String In aPath
                    ' Empty segments from leading, trailing or doubled slashes are skipped, as is
                    ' a segment equal to the server name. Each remaining segment is entered
                    ' relative to the previous one, so the first missing level is named in the
                    ' message.
                    If (sFolder <> txtFTP.Text) And (sFolder <> "") Then
                        If Not tFTP.SetWorkingDir(sFolder) Then
                            tFTP.CloseConnection()
                            onoff(True)
                            MessageBox.Show(If(bLge, "Adresář ´", "Folder ´") & sFolder & If(bLge, "´ na serveru neexistuje.", "´ does not exists on the server."), fTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                    End If
                Next
            Else
                tFTP.CloseConnection()
                onoff(True)
                MessageBox.Show(If(bLge, "Nepodařilo se připojit k FTP serveru.", "Connection to FTP server failed."), fTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Check if any .szjs file exists at the target
            Dim bFileExist As Boolean = False
            ' Only the final working directory is searched, and the match is case-sensitive.
            ' Finding a .szjs file adds a notice but does not fail the test.
            If Not tFTP.GetFileList Is Nothing Then
                For Each sFile As KFTP.SouborInfo In tFTP.GetFileList
                    If sFile.Cesta.EndsWith(".szjs") Then
                        bFileExist = True
                        Exit For
                    End If
                Next
            End If

            ' NR joins the message lines.
            fText = If(bLge, "Test připojení byl úspěšný.", "Connection test was successful.") & NR & If(bLge, "Povoleno uložení nastavení.", "Now Apply can save the setting.")
            If bFileExist Then
                fText += NR & If(bLge, "Server už obsahuje soubory.", "Files exist already on server.")
            End If
            MessageBox.Show(fText, fTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            FTPtested = True
            tFTP.CloseConnection()
            onoff(True)
        Catch ex As Exception
            tFTP.CloseConnection()
            onoff(True)
            MessageBox.Show(ex.Message, fTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the FTP inputs and the Test button together.
    ''' </summary>
    Private Sub onoff(ByVal SetOn As Boolean)
        txtFTPpath.Enabled = SetOn
        txtUser.Enabled = SetOn
        mtbPass.Enabled = SetOn
        txtFTP.Enabled = SetOn
        cboType.Enabled = SetOn
        nudFTPport.Enabled = SetOn
        ' Above this WinNum value the connection-type combo stays disabled whatever SetOn is.
        If WinNum > 5 Then cboType.Enabled = False
        btnTest.Enabled = SetOn
        ' Lets the enabled state repaint before the blocking FTP calls that follow onoff(False).
        Application.DoEvents()
    End Sub

    Private Sub btnFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiles.Click
        ' Opens the synchronisation form in manual mode.
        frmSynch.Autosynch = False
        frmSynch.Show()
        frmSynch.Activate()
    End Sub

    Private Sub loadScreen()
        cScreen.bRevertPrompt = True

        btnRemove.Enabled = False
        btnChange.Enabled = False
        loadResolution()
        lvwResolut.Clear()
        ' The sorter is attached before the rows are added, so each entry is placed in width,
        ' height and refresh order as it is inserted.
        lvwResolut.ListViewItemSorter = New ListViewItemComparer
        For Each trRez As setOptions.tabScreenRow In setOpt.tabScreen.Rows
            lvwResolut.Items.Add(trRez.resolution)
        Next
    End Sub
    Private Sub cboResolution_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResolution.SelectedIndexChanged
        updateRefreshRate()
    End Sub

    ''' <summary>
    ''' Fills the resolution combo from the comma-separated list cScreen returns, then selects the
    ''' current resolution.
    ''' </summary>
    Private Sub loadResolution()
        Dim sValid, aValid() As String
        sValid = cScreen.ValidResolutions()
        aValid = Split(sValid, ",")
        cboResolution.Items.Clear()
        For Each sRez As String In aValid
            cboResolution.Items.Add(sRez)
        Next
        ' When the text matches a listed item, the selection change runs updateRefreshRate, which
        ' fills the refresh combo for that resolution.
        cboResolution.Text = cScreen.CurrentResolution
    End Sub

    ''' <summary>
    ''' Lists the refresh rates valid for the chosen resolution. It keeps the current rate when that
    ''' rate is valid and otherwise shows the first listed rate.
    ''' </summary>
    Private Sub updateRefreshRate()
        Dim sValid, aValid() As String
        Dim bCurrentRefreshRateValid As Boolean

        Dim selectedresolution As Resolution = getRes(cboResolution.Text)
        sValid = cScreen.ValidRefreshRates(selectedresolution.Width, selectedresolution.Height)
        aValid = Split(sValid, ",")
        cboRefresh.Items.Clear()
        For Each sRez As String In aValid
            ' Val compares numerically, so rate strings that differ only in padding still count as
            ' the current rate.
            If Val(sRez) = Val(cScreen.CurrentRefreshRate) Then bCurrentRefreshRateValid = True
            cboRefresh.Items.Add(sRez)
        Next

        If bCurrentRefreshRateValid Then
            cboRefresh.Text = cScreen.CurrentRefreshRate
        Else
            If cboRefresh.Items.Count < 0 Then
                cboRefresh.Text = "UNKNOWN"
            Else
                If Not cboRefresh.FindStringExact(cScreen.CurrentRefreshRate) > 0 Then
                    cboRefresh.Text = cboRefresh.Items.Item(0).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the settings table from the list in its displayed, sorted order, then has frmMain
    ''' reload its own copy.
    ''' </summary>
    Private Sub saveScreen()
        setOpt.tabScreen.Rows.Clear()
        For Each xItem As ListViewItem In lvwResolut.Items
            setOpt.tabScreen.AddtabScreenRow(xItem.Text)
        Next
        frmMain.loadScreen()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Builds a name such as "1024x768" & "x" & "60" = "1024x768x60". It is three numbers
        ' joined by "x", which is the form ListViewItemComparer and getRes read back.
        Dim sName As String = cboResolution.Text & "x" & cboRefresh.Text
        ' When an existing entry is found, it is selected and scrolled into view, and a balloon
        ' shows for 3000 ms above the Add button instead of adding a second copy.
        Dim lvwItem As ListViewItem = lvwResolut.FindItemWithText(sName)
        If Not IsNothing(lvwItem) Then
            lvwItem.Selected = True
            lvwItem.EnsureVisible()
            Dim toolTip1 As New System.Windows.Forms.ToolTip()
            toolTip1.IsBalloon = True
            toolTip1.UseAnimation = True
            toolTip1.Show(IIf(bLge, "Rozlišení ", "Resolution ") & sName & IIf(bLge, " již existuje.", " already exists."), btnAdd, New Point(50, -30), 3000)
            Exit Sub
        End If
        lvwItem = New ListViewItem(sName)
        lvwResolut.Items.Add(lvwItem)
        lvwItem.EnsureVisible()
        lvwItem.Selected = True
        ' Item 4 of lvwMenu, the resolution entry, is checked when the first entry is added and
        ' unchecked when the list empties, keeping it in step with the list being non-empty.
        If lvwResolut.Items.Count = 1 Then lvwMenu.Items.Item(4).Checked = True
    End Sub

    Private Sub lvwResolut_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwResolut.SelectedIndexChanged
        Dim bEnabled As Boolean = lvwResolut.SelectedItems.Count <> 0
        btnRemove.Enabled = bEnabled
        btnChange.Enabled = bEnabled
        If bEnabled Then
            ' Change stays disabled when the selected entry equals the current resolution and
            ' refresh rate, since applying it would change nothing.
            If lvwResolut.SelectedItems.Item(0).Text = cScreen.CurrentResolution & "x" & cScreen.CurrentRefreshRate Then btnChange.Enabled = False
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Only reachable with a selection, because btnRemove is enabled only when SelectedItems is
        ' non-empty.
        lvwResolut.SelectedItems.Item(0).Remove()
        If lvwResolut.Items.Count = 0 Then lvwMenu.Items.Item(4).Checked = False
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ' The button is disabled while the mode switch runs so it cannot be clicked again
        ' mid-change.
        btnChange.Enabled = False
        Dim selectedresolution As Resolution = getRes(lvwResolut.SelectedItems.Item(0).Text)
        ' Colour depth is always requested as 32 bits; width, height and frequency come from
        ' parsing the entry text.
        cScreen.ChangeResolution(selectedresolution.Width, selectedresolution.Height, 32, selectedresolution.Frequency)
        btnChange.Enabled = True
    End Sub

    ''' <summary>
    ''' Merges the raw start/end log into logs.xml, deletes the raw file and shows every stored row,
    ''' scrolled to the newest.
    ''' </summary>
    Private Sub loadLogs()
        Dim tabNew As setLogs.tabLogsRow
        Dim dsLogs As New setLogs
        Dim xCesta As String = iniCesta & "logs.xml"
        If IsFile(xCesta) Then dsLogs.ReadXml(xCesta)
        Dim xLog As String = appCesta & "StartEnd34.log"

        If IsFile(xLog) Then
            FileOpen(5, xLog, OpenMode.Input)
            Dim xDat, xPom, xFormat As String
            While Not EOF(5)
                xDat = ""
                Input(5, xDat)
                tabNew = dsLogs.tabLogs.NewtabLogsRow
                Try
                    ' The status word is the text before the first space.
                    tabNew.stav = xDat.Substring(0, xDat.IndexOf(" "))
                    ' The date starts at index 6 after "End" and at index 7 otherwise, and ends at
                    ' the first "-". If "End" is followed by a "-" at index 25, the date is the 19
                    ' characters from index 6.
                    Dim iDecker As Integer = IIf(tabNew.stav = "End", 6, 7)
                    xPom = xDat.Substring(iDecker, xDat.IndexOf("-") - iDecker)
                    xFormat = "d.M.yyyy_H:mm:ss"
                    tabNew.datum = DateTime.ParseExact(xPom, xFormat, Globalization.DateTimeFormatInfo.InvariantInfo)
                    ' Everything after the first "-" becomes the os value, which later picks the
                    ' row's icon.
                    tabNew.os = xDat.Substring(xDat.IndexOf("-") + 1, xDat.Length - xDat.IndexOf("-") - 1)
                Catch ex As Exception
                    ' A line that cannot be read is shown and left out.
                    MessageBox.Show(ex.Message, "Sub loadLogs", MessageBoxButtons.OK)
                    Continue While
                End Try
                ' A row whose date is already stored is dropped, so reading the same entry again
                ' adds nothing.
                If dsLogs.tabLogs.FindBydatum(tabNew.datum) Is Nothing Then
                    dsLogs.tabLogs.AddtabLogsRow(tabNew)
                    ' Keeps the history at 60 rows by deleting the oldest.
                    If dsLogs.tabLogs.Rows.Count > 60 Then dsLogs.tabLogs.Rows(0).Delete()
                End If
            End While
            FileClose(5)
            ' The raw log is deleted only after all its lines are merged, and logs.xml is
            ' rewritten right after.
            KillFile(xLog, True, False)
            dsLogs.WriteXml(xCesta)
        End If

        lvwLogs.SmallImageList = imgSystem
        For Each tab As setLogs.tabLogsRow In dsLogs.tabLogs.Rows
            ' The lower-cased os text is used as the image key in imgSystem.
            lvwLogs.Items.Add(tab.stav & " " & tab.datum, tab.os.ToLower)
        Next
        dsLogs.Dispose()
        If lvwLogs.Items.Count > 0 Then lvwLogs.Items.Item(lvwLogs.Items.Count - 1).EnsureVisible()
    End Sub

    Private Class ListViewItemComparer
        Implements IComparer

        ''' <summary>
        ''' Orders entries by width, then height, then refresh rate. "800x600x85" comes before
        ''' "1024x768x60" on width alone, and "1024x768x60" comes before "1024x768x75" on refresh.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim aItem1(), aItem2() As String
            aItem1 = Split(CType(x, ListViewItem).Text, "x")
            Dim w1, h1, f1 As Integer
            w1 = CInt(aItem1(0))
            h1 = CInt(aItem1(1))
            f1 = CInt(aItem1(2))
            aItem2 = Split(CType(y, ListViewItem).Text, "x")
            Dim w2, h2, f2 As Integer
            w2 = CInt(aItem2(0))
            h2 = CInt(aItem2(1))
            f2 = CInt(aItem2(2))
            If w1.CompareTo(w2) = 0 Then
                If h1.CompareTo(h2) = 0 Then
                    Return f1.CompareTo(f2)
                Else
                    Return h1.CompareTo(h2)
                End If
            Else
                Return w1.CompareTo(w2)
            End If
        End Function
    End Class
End Class
