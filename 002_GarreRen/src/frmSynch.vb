''' <summary>
''' Lets the user compare a list of local files with `.szjs` copies on an FTP server, then upload,
''' download or fully synchronize the checked ones. Each toolbar action first calls proConnect,
''' which connects and changes into the configured folder on a worker thread. proLoadState then
''' fetches `szjs.xml`, whose per-file dates it holds in dsSynch, and sets every list item's status
''' by comparing local and remote times truncated to the hour. proSynchronize runs threadUpload or
''' threadDownload for each checked item, one at a time. It passes the path in ThreadTask and gets
''' the result back in ThreadDone, then writes the dates back to the server and closes the
''' connection. The list items and setProg.tableSynch rows are kept in step through getItem and
''' getRow, which match on the full path or the bare file name.
''' </summary>
Public Class frmSynch

#Region " VARIABLES "

    ''' <summary>
    ''' Connection shared by the UI thread and the worker threads; it is created anew in
    ''' threadConnect and closed by proSynchronize, tsbConnect_Click or a failed proConnect.
    ''' </summary>
    Private myFTP As KFTP
    ''' <summary>
    ''' Result flag for the worker threads; each caller resets it to False before starting a thread
    ''' and reads it after Join.
    ''' </summary>
    Private ThreadDone As Boolean
    ''' <summary>
    ''' Input for the worker threads: proSynchronize first stores the action word here, then
    ''' replaces it with the local file path before starting threadUpload or threadDownload.
    ''' </summary>
    Private ThreadTask As String
    Private imgSynch As ImageList
    Private bAutosynch As Boolean                                       ' All Synchonization Automaticaly
    ''' <summary>
    ''' Maps each remote `.szjs` name to its synchronization date; it is replaced from the
    ''' downloaded XML in proLoadState and written back at the end of proSynchronize.
    ''' </summary>
    Private dsSynch As setSynch = New setSynch
    ''' <summary>
    ''' Local copy of the server's status file; the remote name is always `szjs.xml` in the current
    ''' FTP folder.
    ''' </summary>
    Private xmlSynch As String = iniCesta & "szjs.xml"
    'Synchronization error
    Private AsynchErr As Boolean
    'ListView Sort 
    Private SortAscending As Boolean = True                             ' ListView Sorting

    ''' <summary>
    ''' Signature used by SetText to re-invoke itself on the form's own thread.
    ''' </summary>
    Public Delegate Sub SetTextCallback(ByVal TextControl As Form, ByVal [Text] As String)

#End Region

#Region " PROPERTIES "

    ' All Synchonization Automaticaly
    Public Property Autosynch() As Boolean
        Get
            Return bAutosynch
        End Get
        Set(ByVal Value As Boolean)
            bAutosynch = Value
        End Set
    End Property

#End Region

#Region " CONNECT "

    ' Connect To Server
    Private Function proConnect() As Boolean
        ' True means the FTP settings are incomplete and the connection must not be tried.
        Dim bReturn As Boolean                          'Connection Return Value
        Dim sText As String = If(bLge, "Připojení", "Connection")

        'Prepare thread
        ThreadDone = False
        'Check FTP Acount
        If drOpt.IsftpPathNull Or _
            drOpt.IsftpUserNull Or _
            drOpt.IsftpPassNull Or _
            drOpt.IsftpServerNull Then
            bReturn = True
        ElseIf drOpt.ftpPath = "" Or _
            drOpt.ftpUser = "" Or _
            drOpt.ftpPass = "" Or _
            drOpt.ftpServer = "" Then
            bReturn = True
        Else
            bReturn = False
        End If
        ' Any null or empty server, user, password or path stops here and opens the options form
        ' on the same tab as tsbSetting_Click, so the user can fill them in.
        If bReturn Then
            MessageBox.Show(If(bLge, "Je potřeba nastavit FTP připojení, přes které můžete synchronizovat soubory.", "You need to set up FTP connection through which you may do file synchronization."), sText, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            frmOptions.Show()
            frmOptions.Activate()
            frmOptions.tabcon.SelectedIndex = 5
            Return False
        End If
        'Disable controls
        proOnOff(False)
        'Connect To FTP Server
        Dim thrConnect As Threading.Thread = New Threading.Thread(AddressOf threadConnect)
        thrConnect.Start()
        ' Join blocks the UI thread until the connection attempt ends, so ThreadDone is final when
        ' it is read below.
        thrConnect.Join()
        'Show Connection Label
        lblConn.Text = If(bLge, "FTP server je nedostupný.", "FTP server unavailable.")
        ' The label text is always set, but it is shown only when the worker did not reach the end
        ' of threadConnect.
        lblConn.Visible = Not ThreadDone
        'Return 
        If ThreadDone Then
            Return True
        Else
            myFTP.CloseConnection()
            proOnOff(True)
            Return False
        End If
    End Function

    'Thread Connection
    Private Sub threadConnect()
        Dim strText As String = If(bLge, "Připojení", "Connection")
        Dim bReturn As Boolean                          'Connection value
        ' The configured path is split on "/" and entered one segment at a time; e.g.
        ' "host/data/sub" with server "host" enters "data", then "sub".
        Dim sPath() As String = Split(drOpt.ftpPath, "/")           'Path to folder

        myFTP = New KFTP
        Try
            'Connect
            Dim Encryption As StringEncryption = New StringEncryption("")
            ' The stored password is decrypted before use, and ftpType 1 selects active mode while
            ' any other value selects passive.
            bReturn = myFTP.ConnectToServer(drOpt.ftpServer, _
                                            drOpt.ftpPort, _
                                            If(drOpt.ftpType = 1, KFTP.ConnectionModes.Active, KFTP.ConnectionModes.Passive), _
                                            drOpt.ftpUser, _
                                            Encryption.Decrypt(drOpt.ftpPass))
            If bReturn Then
                For Each sDir In sPath
                    ' Segments equal to the server name and empty segments (from leading, trailing
                    ' or doubled slashes) are skipped.
                    If Not sDir = drOpt.ftpServer And _
                       Not sDir = "" Then
                        ' The first folder that cannot be entered ends the thread with a warning,
                        ' leaving ThreadDone False.
                        If Not myFTP.SetWorkingDir(sDir) Then
                            MessageBox.Show(If(bLge, "Adresář ´", "Folder ´") & sDir & If(bLge, "´ na serveru neexistuje.", "´ does not exists on the server."), strText, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                    End If
                Next
            Else
                Exit Sub
            End If
            ThreadDone = True
        Catch excp As Exception
            MessageBox.Show(excp.Message, strText, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " ON / OFF "
    'Set Control On / Off
    Private Sub proOnOff(ByVal bEnabled As Boolean)
        'Menu
        ToolStrip1.Enabled = bEnabled
        'Status
        StatusStrip1.Enabled = bEnabled
    End Sub

    ' Modify Text Property Of Form
    Private Sub SetText(ByVal TextControl As Form, ByVal [Text] As String)
        ' When called from a thread other than the form's own, the call is marshalled back through
        ' Invoke with the same arguments; otherwise the text is set directly.
        If TextControl.InvokeRequired Then
            Me.Invoke(New SetTextCallback(AddressOf SetText), New Object() {TextControl, [Text]})
        Else
            TextControl.Text = [Text]
        End If
    End Sub
#End Region

#Region " CONNECT CLICK "
    ' Connect To The FTP Server
    Private Sub tsbConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbConnect.Click
        'Connect To FTP
        If Not proConnect() Then Exit Sub
        'Load Synch Status
        proLoadState()
        'Close Connection
        myFTP.CloseConnection()
        proOnOff(True)
    End Sub

    ''' <summary>
    ''' Needs an open connection from proConnect; after it, each item's status decides what
    ''' proSynchronize("auto") will do with it.
    ''' </summary>
    Private Sub proLoadState()
        'Load Progs
        KillFile(xmlSynch, True, False)
        ' Only when the download leaves the file present is dsSynch replaced; otherwise the dates
        ' already in memory are kept.
        myFTP.GetFile(xmlSynch, "szjs.xml")
        If IsFile(xmlSynch) Then
            dsSynch = New setSynch
            dsSynch.ReadXml(xmlSynch)
        End If
        'Add Remote Files
        Dim lvwNew As ListViewItem          'ListViewItem
        Dim sName As String                 'File name with path
        Dim fileLocal As System.IO.FileInfo 'Local File
        Dim fileDate As DateTime            'File date
        ' GetFileList is called twice, once for the null check and once for the loop.
        If myFTP.GetFileList() IsNot Nothing Then
            For Each fileRemote As KFTP.SouborInfo In myFTP.GetFileList()
                If fileRemote.Cesta.EndsWith(".szjs") Then
                    ' Strips the 5-character ".szjs" extension before taking the bare name, e.g.
                    ' "/data/report.xls.szjs" gives "report.xls" if GetName drops the folder.
                    sName = GetName(fileRemote.Cesta.Substring(0, fileRemote.Cesta.Length - 5), True) 'File name without path
                    ' The remote time is truncated to the hour, e.g. 14:37 becomes 14:00, so
                    ' minute differences never count as newer or older.
                    fileDate = New DateTime(fileRemote.Zmeneno.Year, fileRemote.Zmeneno.Month, fileRemote.Zmeneno.Day, fileRemote.Zmeneno.Hour, 0, 0)
                    'Get Date Of Synchronization
                    If Not IsNothing(dsSynch.dtSynch.FindBySoubor(sName & ".szjs")) Then fileDate = dsSynch.dtSynch.FindBySoubor(sName & ".szjs").Datum
                    'Check Exists
                    lvwNew = getItem(sName)
                    'Add Item
                    If IsNothing(lvwNew) Then
                        ' A remote file with no local list item is listed as missing and also
                        ' added to the stored list under its bare name, with autosynch off.
                        newListItem("missing", sName, False, fileDate)
                        setProg.tableSynch.AddtableSynchRow(sName, False)
                    ElseIf lvwNew.Text = getStatus("delete") Then
                        ' An item the user marked for removal has its remote copy deleted here;
                        ' the item itself leaves the list in the loop at the end.
                        myFTP.DeleteFile(fileRemote.Cesta)
                    Else
                        fileLocal = New System.IO.FileInfo(lvwNew.ToolTipText)
                        If fileLocal.Exists Then
                            'Status
                            lvwNew.Checked = True
                            ' The local write time is truncated to the hour the same way, so a
                            ' file uploaded by threadUpload compares equal and shows as
                            ' synchronized.
                            Dim TimeLocal As New DateTime(fileLocal.LastWriteTime.Year, fileLocal.LastWriteTime.Month, fileLocal.LastWriteTime.Day, fileLocal.LastWriteTime.Hour, 0, 0)
                            Select Case TimeLocal
                                Case Is > fileDate
                                    lvwNew.Text = getStatus("newer")
                                Case Is < fileDate
                                    lvwNew.Text = getStatus("older")
                                Case Is = fileDate
                                    lvwNew.Text = getStatus("actual")
                                    lvwNew.Checked = False
                            End Select
                            lvwNew.ImageKey = getImageKey(lvwNew.Text)
                        Else
                            ' The item's local path does not exist, so the remote copy is treated
                            ' as newer and the item is queued for download.
                            lvwNew.Checked = True
                            lvwNew.Text = getStatus("older")
                            lvwNew.ImageKey = getImageKey(lvwNew.Text)
                        End If
                    End If
                End If
            Next
        End If
        'Add Unkown Staus
        For Each itmx As ListViewItem In lvwSynch.Items
            If itmx.Text = getStatus("unknown") Then
                itmx.Text = (getStatus("newer"))
                itmx.ImageKey = getImageKey(itmx.Text)
            End If
        Next
        'Delete Deleted
        Dim bDeleted As Boolean
        ' Each pass removes at most one item and then restarts the scan, so no item is removed
        ' while the same For Each keeps walking the list; the loop ends on a pass that removes
        ' nothing.
        Do
            bDeleted = False
            For Each itmx As ListViewItem In lvwSynch.Items
                If itmx.Text = getStatus("delete") Then
                    itmx.Remove()
                    bDeleted = True
                    Exit For
                End If
            Next
        Loop While bDeleted
    End Sub

#End Region

#Region " SETTING "

    ''' <summary>
    ''' Opens the FTP settings on the same tab that proConnect uses when the settings are
    ''' incomplete.
    ''' </summary>
    Private Sub tsbSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSetting.Click
        frmOptions.Show()
        frmOptions.Activate()
        frmOptions.tabcon.SelectedIndex = 5
    End Sub

#End Region

#Region " UPLOAD "

    ' Upload To FPT
    Private Sub tsbUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbUpload.Click
        If Not proConnect() Then Exit Sub
        proSynchronize("upload")
    End Sub

    'Thread Upload
    Private Sub threadUpload()
        Dim sName As String = GetName(ThreadTask, True) & ".szjs"
        Dim sSource As String

        'Encryp 
        If drOpt.ftpEncrypt = "" Then
            sSource = ThreadTask
        Else
            Dim SzjsCesta As String = My.Computer.FileSystem.SpecialDirectories.Temp()
            sSource = SzjsCesta & "\" & sName
            ' If the temp copy cannot be prepared or encrypted, the thread ends with ThreadDone
            ' still False.
            If Not KillFile(sSource, True, False) Then Exit Sub
            Dim Encryption As StringEncryption = New StringEncryption("")
            Dim Encryption2 As FileEncryption = New FileEncryption(Encryption.Decrypt(drOpt.ftpEncrypt))
            If Not Encryption2.Encrypt(ThreadTask, sSource) Then Exit Sub
        End If
        'Delete Old
        myFTP.DeleteFile(sName)
        'Upload File
        ThreadDone = myFTP.PutFile(sSource, sName)
        'Delete Encrypting File
        If Not drOpt.ftpEncrypt = "" Then KillFile(sSource, False, False)
        'Write synchronization date
        If ThreadDone Then
            Dim fileLocal As New System.IO.FileInfo(ThreadTask)
            ' The recorded date is the local write time truncated to the hour, matching how
            ' proLoadState truncates local times, so the next check shows the file as
            ' synchronized.
            Dim dateSynch As New DateTime(fileLocal.LastWriteTime.Year, fileLocal.LastWriteTime.Month, fileLocal.LastWriteTime.Day, fileLocal.LastWriteTime.Hour, 0, 0)
            If IsNothing(dsSynch.dtSynch.FindBySoubor(sName)) Then
                dsSynch.dtSynch.AdddtSynchRow(sName, dateSynch)
            Else
                dsSynch.dtSynch.FindBySoubor(sName).Datum = dateSynch
            End If
        End If
    End Sub

#End Region

#Region " DOWNLOAD "

    ' Download From FPT
    Private Sub tsbDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDownload.Click
        If Not proConnect() Then Exit Sub
        proSynchronize("download")
    End Sub

    'Thread Download
    Private Sub threadDownload()
        Dim sName As String = GetName(ThreadTask, True) & ".szjs"   'File Name
        Dim sTarget As String                                       'Decrypting file
        Dim SzjsCesta As String                                     'Temporary path
        Dim SzjsSor As String                                       'Destination Sorce

        'No Decryp
        If drOpt.ftpEncrypt = "" Then
            sTarget = ThreadTask
        Else
            'Encrypted
            SzjsCesta = My.Computer.FileSystem.SpecialDirectories.Temp()
            sTarget = SzjsCesta & "\" & sName
            If Not KillFile(sTarget, True, False) Then Exit Sub
        End If
        'Download File
        ThreadDone = myFTP.GetFile(sTarget, sName)
        'Dencryp 
        If ThreadDone And Not drOpt.ftpEncrypt = "" Then
            Dim Encryption As StringEncryption = New StringEncryption("")
            Dim Encryption2 As FileEncryption = New FileEncryption(Encryption.Decrypt(drOpt.ftpEncrypt))
            ' The decrypted output goes to a second temp file, the encrypted name plus "D", and
            ' only then replaces the local file, so the local copy stays untouched if decryption
            ' fails.
            SzjsSor = sTarget & "D"
            ' Reset so that any failed step in the chain below leaves the download marked as
            ' failed.
            ThreadDone = False
            If KillFile(SzjsSor, True, False) Then
                If Encryption2.Decrypt(sTarget, SzjsSor) Then
                    If KillFile(ThreadTask, True, False) Then
                        FileCopy(SzjsSor, ThreadTask)
                        KillFile(sTarget, False, False)
                        KillFile(SzjsSor, False, False)
                        ' Success is judged by whether the local file exists after the copy; the
                        ' temp files are removed first.
                        ThreadDone = New System.IO.FileInfo(ThreadTask).Exists
                    End If
                End If
            End If
        ElseIf Not ThreadDone Then
            ' Any failed download, encrypted or not, reports the bare name in upper case, with the
            ' 5-character ".szjs" cut off.
            MessageBox.Show(If(bLge, "Vzdálený soubor ", "Remote file ") & sName.Substring(0, sName.Length - 5).ToUpper & If(bLge, " není na serveru.", " is not on server."), If(bLge, "Stáhnout", "Download"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' A downloaded file, decrypted or not, gets its synchronization date.
        If ThreadDone Then
            Dim fileLocal As New System.IO.FileInfo(ThreadTask)
            'Write or read synchronization date
            If IsNothing(dsSynch.dtSynch.FindBySoubor(sName)) Then
                ' Today carries no time of day, so Today.Hour is 0 and the new record is midnight
                ' of the current date.
                Dim dateSynch As New DateTime(Today.Year, Today.Month, Today.Day, Today.Hour, 0, 0)
                dsSynch.dtSynch.AdddtSynchRow(sName, dateSynch)
                fileLocal.LastWriteTime = dateSynch
            Else
                ' Setting the local write time to the recorded date makes the next proLoadState
                ' comparison equal, so the file shows as synchronized.
                fileLocal.LastWriteTime = dsSynch.dtSynch.FindBySoubor(sName).Datum
            End If
        End If
    End Sub
#End Region

#Region " SYNCHRONIZE "

    ' Synchronize Files With FPT
    Private Sub tsbSynch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSynch.Click
        If Not proConnect() Then Exit Sub
        proLoadState()
        ' Lets the list repaint the refreshed statuses before the transfers block the UI thread.
        Application.DoEvents()
        proSynchronize("auto")
    End Sub

    'Synchronize
    Private Sub proSynchronize(ByVal sTask As String)
        Dim bChecked As Boolean                                     'Chcked
        Dim ThreadUp As Threading.Thread                            'Upload
        Dim ThreadDn As Threading.Thread                            'Download

        'Synchronize All, Which are checked
        AsynchErr = False
        For Each itmS As ListViewItem In lvwSynch.Items
            'Is Checked
            bChecked = itmS.Checked
            ' In "autosynch" mode, a checked item is skipped unless its autosynch column shows
            ' "on" in the current language.
            If bChecked And sTask = "autosynch" And Not itmS.SubItems(2).Text = If(bLge, "zapnuta", "on") Then
                bChecked = False
            End If
            If bChecked Then
                'Prepare thread
                ThreadDone = False
                ThreadTask = ""
                'Get Action 
                If sTask = "auto" Or sTask = "autosynch" Then
                    If itmS.Text = getStatus("newer") Then ThreadTask = "upload"
                    If itmS.Text = getStatus("older") Then ThreadTask = "download"
                Else
                    ThreadTask = sTask
                End If
                'Do Action
                Select Case ThreadTask
                    Case "upload"
                        ThreadTask = itmS.ToolTipText
                        ThreadUp = New Threading.Thread(AddressOf threadUpload)
                        ThreadUp.Start()
                        ' Join runs the transfers strictly one after another, so the shared
                        ' ThreadTask and ThreadDone fields never serve two threads at once.
                        ThreadUp.Join()
                    Case "download"
                        ThreadTask = itmS.ToolTipText
                        ThreadDn = New Threading.Thread(AddressOf threadDownload)
                        ThreadDn.Start()
                        ThreadDn.Join()
                End Select
                'Status
                If ThreadDone Then
                    itmS.Checked = False
                    itmS.Text = getStatus("actual")
                    itmS.ImageKey = getImageKey(itmS.Text)
                    Application.DoEvents()
                Else
                    AsynchErr = True
                End If
            End If
        Next
        'Write Synchronization Status
        dsSynch.WriteXml(xmlSynch)
        myFTP.DeleteFile("szjs.xml")
        myFTP.PutFile(xmlSynch, "szjs.xml")
        myFTP.CloseConnection()
        proOnOff(True)
    End Sub

#End Region

#Region " AUTOSYNCH "

    ' Synchronize All
    Private Sub proAutoSynch()
        'Synchronize
        If proConnect() Then
            'Load Synch Status
            proLoadState()
            Application.DoEvents()
            proSynchronize("autosynch")
            For Each itmx As ListViewItem In lvwSynch.Items
                ' Any item still not synchronized, failed or skipped, leaves the form open for the
                ' user.
                If Not itmx.Text = getStatus("actual") Then Exit Sub
            Next
            Me.Close()
        Else
            timConn.Enabled = True
        End If
    End Sub

    ' Try To Syncronize After 5 Sec
    Private Sub timConn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timConn.Tick
        ' The timer is stopped before retrying, so only a new failure in proAutoSynch turns it
        ' back on, and tries never overlap.
        timConn.Enabled = False
        proAutoSynch()
    End Sub

#End Region

#Region " CONTEXT MENU "

    ' Opening ContexMenu
    Private Sub cmsFile_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsFile.Opening
        ' The context menu only opens while the File drop-down is enabled, and then mirrors the
        ' enabled state of its three File items.
        If Not tssFile.Enabled Then
            e.Cancel = True
            Exit Sub
        End If
        cmiRename.Enabled = smiRename.Enabled
        cmiRemove.Enabled = smiRemove.Enabled
        cmiAdd.Enabled = smiAdd.Enabled
    End Sub

#End Region

#Region " FILE REMOVE "

    Private Sub smiRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiRemove.Click, cmiRemove.Click
        proRemove()
    End Sub

    ''' <summary>
    ''' Requires a selected item. The stored row is deleted at once, but the item only gets the
    ''' delete status here; the next proLoadState deletes the remote copy and drops the item.
    ''' </summary>
    Private Sub proRemove()
        getRow(lvwSynch.SelectedItems(0).ToolTipText).Delete()
        With lvwSynch.SelectedItems(0)
            .Text = getStatus("delete")
            .ImageKey = getImageKey(.Text)
            .Checked = False
        End With
        ' With the item marked for removal, the file and autosynch menus are disabled so it cannot
        ' be renamed or toggled.
        tssFile.Enabled = False
        tssAuto.Enabled = False
    End Sub

#End Region

#Region " FILE RENAME "

    Private Sub smiRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiRename.Click, cmiRename.Click
        proRename()
    End Sub

    ''' <summary>
    ''' Only the folder changes; the file name is kept, so the remote ".szjs" name stays the same.
    ''' </summary>
    Private Sub proRename()
        Dim itmTT As ListViewItem = lvwSynch.SelectedItems(0)                           'Selected Item
        Dim trSynch As setProgs.tableSynchRow = getRow(itmTT.ToolTipText)               'Selectd Row
        Dim sFolder As String = GetFolder(trSynch.file)                                 'Folder
        Dim sName As String = GetName(trSynch.file, True)                               'File Name
        Dim frmDlg As FolderBrowserDialog = New FolderBrowserDialog                     'Dialog Box
        Dim sFileNew As String                                                          'New File

        With frmDlg
            .ShowNewFolderButton = False
            'Verify Select
            If IsFolder(sFolder) Then .SelectedPath = sFolder
            .Description = If(bLge, "Vyberte novou cestu k souboru:", "Select new path to file:") & NR & trSynch.file.ToLower
        End With
        If frmDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sFileNew = frmDlg.SelectedPath & "\" & sName
            itmTT.ToolTipText = sFileNew
            ' "change" has no case in getStatus, so the item gets the unknown text and the connect
            ' image, and proLoadState turns it into "newer" if no remote file matches.
            itmTT.Text = getStatus("change")
            itmTT.ImageKey = getImageKey(itmTT.Text)
            itmTT.Checked = True
            trSynch.file = sFileNew
        End If
    End Sub

#End Region

#Region " FILE ADD "

    Private Sub smiAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiAdd.Click, cmiAdd.Click
        proAdd()
    End Sub

    ''' <summary>
    ''' A file is refused when any stored row already has the same full path or the same bare name,
    ''' since both map to the same remote ".szjs" name.
    ''' </summary>
    Private Sub proAdd()
        Dim frmDlg As OpenFileDialog = New OpenFileDialog               'Dialog Box
        Dim sName As String                                             'File Name

        With frmDlg
            .CheckFileExists = True
            .Multiselect = False
            .Title = If(bLge, "Vyberte soubor pro synchronizaci", "Select file for synchronization")
        End With
        If frmDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sName = GetName(frmDlg.FileName, True)
            If IsNothing(getRow(sName)) Then
                ' "added" also falls to the unknown text in getStatus; the item becomes "newer" at
                ' the next proLoadState if no remote copy exists.
                newListItem("added", frmDlg.FileName, False, Today)
                setProg.tableSynch.AddtableSynchRow(frmDlg.FileName, False)
            Else
                MessageBox.Show(If(bLge, "Zvolený soubor již existuje:", "Selected file already exists:") & NR & sName, If(bLge, "Přidání souboru", "Add file"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

#End Region

#Region " ITEMS "

    ''' <summary>
    ''' Builds and adds one list row: column 0 shows the status, column 1 the bare name and column 2
    ''' the autosynch on/off text; the full path is kept in ToolTipText and the date in Tag.
    ''' </summary>
    Private Function newListItem(ByVal sStatus As String, ByVal sFile As String, ByVal bAuto As Boolean, ByVal dateFile As Date) As ListViewItem
        Dim lViewNew As New ListViewItem                                    'ListViewItem
        Dim bExists As Boolean = IsFile(sFile)                             'Exists
        ' A path that does not exist forces the "missing" status and leaves the item unchecked,
        ' whatever status was asked for.
        sStatus = If(bExists, sStatus, "missing")
        lViewNew.Text = getStatus(sStatus)
        lViewNew.ImageKey = getImageKey(lViewNew.Text)
        lViewNew.ToolTipText = sFile
        lViewNew.Tag = dateFile
        lViewNew.SubItems.Add(GetName(sFile, True))
        lViewNew.SubItems.Add(If(bAuto, If(bLge, "zapnuta", "on"), If(bLge, "vypnuta", "off")))
        lvwSynch.Items.Add(lViewNew)
        lViewNew.Checked = bExists
        Return lViewNew
    End Function

    'Get ImageKey
    Private Function getImageKey(ByVal sStatus As String) As String
        Select Case sStatus
            Case "smazat", "remove"
                Return "delete"
            Case "newer", "novější"
                Return "upload"
            Case "older", "starší"
                Return "down"
            Case "synchronized", "synchroní"
                Return "checked"
            Case "nenalezen", "not found", "missing"
                Return "crossed"
            Case Else
                Return "connect"
        End Select
    End Function

    'Get Text
    Private Function getStatus(ByVal sStatus As String) As String
        Select Case sStatus
            Case "delete"
                Return If(bLge, "smazat", "remove")
            Case "missing"
                Return If(bLge, "nenalezen", "missing")
            Case "newer", "new"
                Return If(bLge, "novější", "newer")
            Case "older"
                Return If(bLge, "starší", "older")
            Case "actual"
                Return If(bLge, "synchroní", "synchronized")
            Case Else
                Return If(bLge, "neznámý", "unknown")
        End Select
    End Function

#End Region

#Region " SHOW BUTTONS "

    ' Show DropDownPochozí menu tlačítka souboru
    Private Sub tssFile_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tssFile.ButtonClick
        tssFile.ShowDropDown()
    End Sub

    ' Show DropDownPochozí menu tlačítka selectu
    Private Sub tssSelect_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tssSelect.ButtonClick
        tssSelect.ShowDropDown()
    End Sub

    ' Show DropDownPochozí menu tlačítka selectu
    Private Sub tssAuto_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tssAuto.ButtonClick
        tssAuto.ShowDropDown()
    End Sub

#End Region

#Region " TRANSLATE "

    Private Sub proTranslate()
        Me.Text = If(bLge, "Synchronizace souborů", "File synchronization")
        tsbConnect.Text = If(bLge, "Připojit", "Connect")
        tsbConnect.ToolTipText = If(bLge, "Prověřit stáří souborů.", "Check age of files.")
        tsbDownload.Text = If(bLge, "Stáhnout", "Download")
        tsbDownload.ToolTipText = If(bLge, "Stáhnout novější soubory a nahradit jimi staré.", "Download newer files and replace the old.")
        tsbSetting.Text = If(bLge, "Nastavení", "Setting")
        tsbSetting.ToolTipText = If(bLge, "Přejít do nastavení FTP připojení.", "Go to FTP connection setting.")
        tsbSynch.Text = If(bLge, "Synchroni.", "Synchronize")
        tsbSynch.ToolTipText = If(bLge, "Provézt synchronizaci zcela automaticky.", "Do sychronization fully automatically.")
        tsbUpload.Text = If(bLge, "Odeslat", "Upload")
        tsbUpload.ToolTipText = If(bLge, "Odeslat novější soubory na FTP server.", "Upload newer files to FTP server.")
        tssAuto.Text = If(bLge, "Autosynch", "Autosynch")
        tssAuto.ToolTipText = If(bLge, "Autosynchronizace při startu SeltaVik.", "Autosynchronization when SeltaVik starts.")
        tssFile.Text = If(bLge, "Soubor", "File")
        tssFile.ToolTipText = If(bLge, "Správa souborů k synchronizaci.", "Management of files to synchronize.")
        tssSelect.Text = If(bLge, "Vybrat", "Select")
        tssSelect.ToolTipText = If(bLge, "Výběr souborů k synchronizaci.", "Selectection of files to synchronize.")
        'Menu Item
        smiAdd.Text = If(bLge, "Přidat soubor", "Add new file")
        cmiAdd.Text = smiAdd.Text
        smiAll.Text = If(bLge, "Vše", "All")
        smiNone.Text = If(bLge, "Nic", "None")
        smiOff.Text = If(bLge, "Vypnout", "Off")
        smiOn.Text = If(bLge, "Zapnout", "On")
        smiRemove.Text = If(bLge, "Odstranit soubor", "Remove file")
        cmiRemove.Text = smiRemove.Text
        smiRemove.ToolTipText = If(bLge, "Pouze ze seznamu. Po připojení i ze serveru.", "Only from list. After connection will remove from server.")
        cmiRemove.ToolTipText = smiRemove.ToolTipText
        smiRename.Text = If(bLge, "Změnit cestu", "Change path")
        cmiRename.Text = smiRename.Text
        'Column Text
        chdAuto.Text = If(bLge, "Autosynch", "Autosynch")
        chdFile.Text = If(bLge, "Název souboru", "File name")
        chdStatus.Text = If(bLge, "Stav", "Status")
    End Sub

#End Region

#Region " OPEN CLOSE "

    Private Sub frmSynch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Save Set
        If setProg.HasChanges Then setProg.WriteXml(datCesta & UCase(User) & "progs.sxml")
    End Sub

    Private Sub frmSynch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In autosynch mode the form is placed in the bottom-right corner of the primary screen's
        ' working area.
        If bAutosynch Then
            'Set Location To Down
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        End If
        'Translate
        proTranslate()
        'Set Control On / Off
        tsbConnect.Enabled = True
        ' The three transfer buttons start disabled; lvwSynch_ItemChecked enables them once an
        ' item is checked.
        tsbSynch.Enabled = False
        tsbDownload.Enabled = False
        tsbUpload.Enabled = False
        smiAdd.Enabled = True
        tssAuto.Enabled = False
        smiRemove.Enabled = False
        smiRename.Enabled = False
        'Load Images
        imgSynch = New ImageList
        ' The image keys must match the values returned by getImageKey.
        With imgSynch
            .ImageSize = New Size(16, 16)
            .ColorDepth = ColorDepth.Depth32Bit
            '0
            .Images.Add("connect", My.Resources.synch_connect16)
            '1
            .Images.Add("upload", My.Resources.synch_upload16)
            '2
            .Images.Add("down", My.Resources.synch_down16)
            '3
            .Images.Add("checked", My.Resources._16Checked)
            '4
            .Images.Add("crossed", My.Resources._17Crossed)
            '5
            .Images.Add("delete", My.Resources.delete16)
        End With
        lvwSynch.SmallImageList = imgSynch
        lvwSynch.Items.Clear()
        'Load Progs
        For Each Row As setProgs.tableSynchRow In setProg.tableSynch
            ' Every stored row starts as unknown, with today's date and its saved autosynch flag.
            newListItem("unknown", Row.file, Row._auto, Today)
        Next
    End Sub

#End Region

#Region " RESIZE "

    ' Centrování textu o připojování
    Private Sub frmSynch_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Centres the connection label horizontally in the form and vertically over the list, e.g.
        ' form width 400 and label width 100 give Left 150.
        lblConn.Left = CInt(Me.Width / 2) - CInt(lblConn.Width / 2)
        lblConn.Top = lvwSynch.Top + CInt(lvwSynch.Height / 2) - CInt(lblConn.Height / 2)
    End Sub

#End Region

#Region " SHOW "

    ' Auto Synchronize
    Private Sub frmSynch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The flag is cleared before synchronizing, so showing the form again never starts a
        ' second automatic run.
        If bAutosynch Then
            bAutosynch = False
            lblConn.Text = If(bLge, "Připojování k FTP serveru...", "Connecting to FTP server...")
            lblConn.Visible = True
            proAutoSynch()
        End If
    End Sub

#End Region

#Region " GET "

    ''' <summary>
    ''' Returns the first item whose full path or displayed bare name matches, ignoring case; names
    ''' shorter than 3 characters always give Nothing.
    ''' </summary>
    Private Function getItem(ByVal sFile As String) As ListViewItem
        If sFile.Length < 3 Then Return Nothing
        For Each Itemx As ListViewItem In lvwSynch.Items
            If Itemx.ToolTipText.ToLower = sFile.ToLower _
                Or Itemx.SubItems(1).Text.ToLower = sFile.ToLower Then
                Return Itemx
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same matching as getItem, but over the stored setProg rows, comparing each row's full path
    ''' and its bare name.
    ''' </summary>
    Private Function getRow(ByVal sFile As String) As setProgs.tableSynchRow
        If sFile.Length < 3 Then Return Nothing
        For Each Row As setProgs.tableSynchRow In setProg.tableSynch
            If Row.file.ToLower = sFile.ToLower _
                Or GetName(Row.file, True).ToLower = sFile.ToLower Then
                Return Row
            End If
        Next
        Return Nothing
    End Function
#End Region

#Region " Combine "

    ''' <summary>
    ''' Sets every item's checkbox; lvwSynch_ItemChecked still unchecks items it does not allow.
    ''' </summary>
    Private Sub Checked(ByVal Checked As Boolean)
        For Each itmS As ListViewItem In lvwSynch.Items
            itmS.Checked = Checked
        Next
    End Sub

#End Region

#Region " SMI SELECT CLICK "

    ' All
    Private Sub smiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiAll.Click
        Checked(True)
    End Sub

    ' None
    Private Sub smiNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiNone.Click
        Checked(False)
    End Sub

    ' Check Is Save
    Private Sub lvwSynch_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwSynch.ItemChecked
        ' An item whose path has no folder part, or that is marked for removal, cannot stay
        ' checked.
        If Not e.Item.ToolTipText = "" Then
            If GetFolder(e.Item.ToolTipText) = "" Then e.Item.Checked = False
        End If
        If e.Item.Text = getStatus("delete") Then e.Item.Checked = False
        ' With an empty list the buttons keep their state; otherwise the three transfer buttons
        ' are enabled only while at least one item is checked.
        If lvwSynch.Items.Count > 0 Then
            If lvwSynch.CheckedItems.Count > 0 Then
                tsbSynch.Enabled() = True
                tsbDownload.Enabled() = True
                tsbUpload.Enabled() = True
            Else
                tsbSynch.Enabled() = False
                tsbDownload.Enabled() = False
                tsbUpload.Enabled() = False
            End If
        End If
    End Sub

#End Region

#Region " SMI AUTOSYNCH "

    Private Sub lvwSynch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSynch.SelectedIndexChanged
        If lvwSynch.Items.Count > 0 Then
            If lvwSynch.SelectedItems.Count = 0 Then
                tssAuto.Enabled() = False
                smiRemove.Enabled = False
                smiRename.Enabled = False
            Else
                tssAuto.Enabled() = True
                smiRemove.Enabled = True
                smiRename.Enabled = True
                ' An item marked for removal disables the File and autosynch menus again,
                ' overriding the enabling just above.
                If lvwSynch.SelectedItems(0).Text = getStatus("delete") Then
                    tssFile.Enabled = False
                    tssAuto.Enabled = False
                Else
                    tssFile.Enabled = True
                    tssAuto.Enabled = True
                End If
            End If
        End If
    End Sub

    ' Autosynch All
    Private Sub smiOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiOn.Click
        ' The column text is what proSynchronize compares in "autosynch" mode, and the row flag is
        ' what gets saved, so both are changed together.
        lvwSynch.SelectedItems(0).SubItems(2).Text = If(bLge, "zapnuta", "on")
        getRow(lvwSynch.SelectedItems(0).ToolTipText)._auto = True
    End Sub

    ' Autosynch None
    Private Sub smiOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiOff.Click
        lvwSynch.SelectedItems(0).SubItems(2).Text = If(bLge, "vypnuta", "off")
        getRow(lvwSynch.SelectedItems(0).ToolTipText)._auto = False
    End Sub

#End Region

#Region " TOOL TIP "
    ''' <summary>
    ''' Shows the selected item's full path as a tooltip; timTTip later removes it.
    ''' </summary>
    Private Sub lvwSynch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwSynch.MouseUp
        If lvwSynch.Items.Count = 0 Then
            ToolTip1.RemoveAll()
        ElseIf lvwSynch.SelectedItems.Count = 0 Then
            ToolTip1.RemoveAll()
        Else
            ToolTip1.Show(lvwSynch.SelectedItems(0).ToolTipText, Me.lvwSynch)
            timTTip.Enabled = True
        End If
    End Sub

    'Výpnutí TipTool
    Private Sub timTTip_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTTip.Tick
        timTTip.Enabled = False
        ToolTip1.RemoveAll()
    End Sub
#End Region

#Region " COLUMN SORT "

    'ListView Column Sort
    Private Sub lvwSynch_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSynch.ColumnClick
        'Set Sorting Direction based on current state
        SortAscending = SortAscending Xor True
        'Create a new ListViewItemComparer object to specify which column we want to sort.
        'Assign this object to the current ListViewItemSorter.
        lvwSynch.ListViewItemSorter = New ListViewItemComparer(e.Column, lvwSynch.Columns(e.Column).Tag.ToString, SortAscending)
    End Sub

    ' Class used for sort by column type.
    Public Class ListViewItemComparer
        Implements IComparer
        Private iCol As Integer                                     'Column
        Private sType As String                                     'Type
        Private bAscending As Boolean                               'Ascending

        ''' <summary>
        ''' bAscending is stored as the negation of the Descending argument.
        ''' </summary>
        Public Sub New(ByVal Column As Integer, ByVal Type As String, ByVal Descending As Boolean)
            iCol = Column
            bAscending = Not Descending
            sType = Type
        End Sub

        ''' <summary>
        ''' Converts both cells of column iCol to the column's type and compares them; descending
        ''' order swaps the operands. An unlisted type returns 0, treating all rows as equal.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Select Case sType
                Case "date"                                         ' Date
                    ' CDate, CSng and CInt throw if a cell's text cannot be converted.
                    Dim Date1 As Date = CDate(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim Date2 As Date = CDate(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return Date1.CompareTo(Date2)
                    Else
                        Return Date2.CompareTo(Date1)
                    End If
                Case "single"                                       ' Single
                    Dim fFirst As Single = CSng(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim fSecond As Single = CSng(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return fFirst.CompareTo(fSecond)
                    Else
                        Return fSecond.CompareTo(fFirst)
                    End If
                Case "integer"                                      ' Integer
                    Dim iFirst As Integer = CInt(CType(x, ListViewItem).SubItems(iCol).Text)
                    Dim iSecond As Integer = CInt(CType(y, ListViewItem).SubItems(iCol).Text)
                    If bAscending Then
                        Return iFirst.CompareTo(iSecond)
                    Else
                        Return iSecond.CompareTo(iFirst)
                    End If
                Case "string"                                       ' String
                    ' String cells use String.CompareTo, which compares by the current culture.
                    Dim sFirst As String = CType(x, ListViewItem).SubItems(iCol).Text
                    Dim sSecond As String = CType(y, ListViewItem).SubItems(iCol).Text
                    If bAscending Then
                        Return sFirst.CompareTo(sSecond)
                    Else
                        Return sSecond.CompareTo(sFirst)
                    End If
            End Select
            Return 0
        End Function
    End Class
#End Region

End Class
