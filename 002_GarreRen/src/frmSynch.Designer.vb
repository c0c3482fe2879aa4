<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSynch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSynch))
        Me.lvwSynch = New System.Windows.Forms.ListView()
        Me.chdStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdAuto = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmiRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbConnect = New System.Windows.Forms.ToolStripButton()
        Me.tsbSynch = New System.Windows.Forms.ToolStripButton()
        Me.tsbUpload = New System.Windows.Forms.ToolStripButton()
        Me.tsbDownload = New System.Windows.Forms.ToolStripButton()
        Me.tsbSetting = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssSelect = New System.Windows.Forms.ToolStripSplitButton()
        Me.smiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssFile = New System.Windows.Forms.ToolStripSplitButton()
        Me.smiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssAuto = New System.Windows.Forms.ToolStripSplitButton()
        Me.smiOn = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timTTip = New System.Windows.Forms.Timer(Me.components)
        Me.lblConn = New System.Windows.Forms.Label()
        Me.timConn = New System.Windows.Forms.Timer(Me.components)
        Me.cmsFile.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwSynch
        '
        Me.lvwSynch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwSynch.BackColor = System.Drawing.Color.MistyRose
        Me.lvwSynch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvwSynch.CheckBoxes = True
        Me.lvwSynch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdStatus, Me.chdFile, Me.chdAuto})
        Me.lvwSynch.ContextMenuStrip = Me.cmsFile
        Me.lvwSynch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lvwSynch.FullRowSelect = True
        Me.lvwSynch.HideSelection = False
        Me.lvwSynch.Location = New System.Drawing.Point(0, 40)
        Me.lvwSynch.Name = "lvwSynch"
        Me.lvwSynch.Size = New System.Drawing.Size(428, 152)
        Me.lvwSynch.TabIndex = 0
        Me.lvwSynch.UseCompatibleStateImageBehavior = False
        Me.lvwSynch.View = System.Windows.Forms.View.Details
        '
        'chdStatus
        '
        Me.chdStatus.Tag = "string"
        Me.chdStatus.Text = "Status"
        Me.chdStatus.Width = 120
        '
        'chdFile
        '
        Me.chdFile.Tag = "string"
        Me.chdFile.Text = "File name"
        Me.chdFile.Width = 200
        '
        'chdAuto
        '
        Me.chdAuto.Tag = "string"
        Me.chdAuto.Text = "Autosynch"
        Me.chdAuto.Width = 70
        '
        'cmsFile
        '
        Me.cmsFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmiRemove, Me.cmiRename, Me.cmiAdd})
        Me.cmsFile.Name = "cmsFile"
        Me.cmsFile.Size = New System.Drawing.Size(118, 70)
        '
        'cmiRemove
        '
        Me.cmiRemove.Image = My.Resources.Resources._17Crossed
        Me.cmiRemove.Name = "cmiRemove"
        Me.cmiRemove.Size = New System.Drawing.Size(117, 22)
        Me.cmiRemove.Text = "Remove"
        '
        'cmiRename
        '
        Me.cmiRename.Image = My.Resources.Resources._16rename
        Me.cmiRename.Name = "cmiRename"
        Me.cmiRename.Size = New System.Drawing.Size(117, 22)
        Me.cmiRename.Text = "Rename"
        '
        'cmiAdd
        '
        Me.cmiAdd.Image = My.Resources.Resources._16new
        Me.cmiAdd.Name = "cmiAdd"
        Me.cmiAdd.Size = New System.Drawing.Size(117, 22)
        Me.cmiAdd.Text = "Add"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbConnect, Me.tsbSynch, Me.tsbUpload, Me.tsbDownload, Me.tsbSetting})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(428, 31)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip"
        '
        'tsbConnect
        '
        Me.tsbConnect.Image = My.Resources.Resources.synch_connect24
        Me.tsbConnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConnect.Name = "tsbConnect"
        Me.tsbConnect.Size = New System.Drawing.Size(80, 28)
        Me.tsbConnect.Text = "Connect"
        '
        'tsbSynch
        '
        Me.tsbSynch.Image = My.Resources.Resources.synch24
        Me.tsbSynch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSynch.Name = "tsbSynch"
        Me.tsbSynch.Size = New System.Drawing.Size(99, 28)
        Me.tsbSynch.Text = "Synchronize"
        '
        'tsbUpload
        '
        Me.tsbUpload.Image = My.Resources.Resources.synch_upload24
        Me.tsbUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpload.Name = "tsbUpload"
        Me.tsbUpload.Size = New System.Drawing.Size(73, 28)
        Me.tsbUpload.Text = "Upload"
        '
        'tsbDownload
        '
        Me.tsbDownload.Image = My.Resources.Resources.synch_down24
        Me.tsbDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDownload.Name = "tsbDownload"
        Me.tsbDownload.Size = New System.Drawing.Size(89, 28)
        Me.tsbDownload.Text = "Download"
        '
        'tsbSetting
        '
        Me.tsbSetting.Image = My.Resources.Resources.synch_setting24
        Me.tsbSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSetting.Name = "tsbSetting"
        Me.tsbSetting.Size = New System.Drawing.Size(72, 28)
        Me.tsbSetting.Text = "Setting"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssSelect, Me.tssFile, Me.tssAuto})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 203)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(428, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssSelect
        '
        Me.tssSelect.DropDownButtonWidth = 22
        Me.tssSelect.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiAll, Me.smiNone})
        Me.tssSelect.Image = My.Resources.Resources.fb
        Me.tssSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssSelect.Name = "tssSelect"
        Me.tssSelect.Size = New System.Drawing.Size(81, 20)
        Me.tssSelect.Text = "Select"
        '
        'smiAll
        '
        Me.smiAll.Image = My.Resources.Resources._16Checked
        Me.smiAll.Name = "smiAll"
        Me.smiAll.Size = New System.Drawing.Size(103, 22)
        Me.smiAll.Text = "All"
        '
        'smiNone
        '
        Me.smiNone.Image = My.Resources.Resources._17Crossed
        Me.smiNone.Name = "smiNone"
        Me.smiNone.Size = New System.Drawing.Size(103, 22)
        Me.smiNone.Text = "None"
        '
        'tssFile
        '
        Me.tssFile.DropDownButtonWidth = 22
        Me.tssFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiRemove, Me.smiRename, Me.smiAdd})
        Me.tssFile.Image = My.Resources.Resources._16newMany
        Me.tssFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssFile.Name = "tssFile"
        Me.tssFile.Size = New System.Drawing.Size(68, 20)
        Me.tssFile.Text = "File"
        '
        'smiRemove
        '
        Me.smiRemove.Image = My.Resources.Resources._17Crossed
        Me.smiRemove.Name = "smiRemove"
        Me.smiRemove.Size = New System.Drawing.Size(142, 22)
        Me.smiRemove.Text = "Remove file"
        '
        'smiRename
        '
        Me.smiRename.Image = My.Resources.Resources._16rename
        Me.smiRename.Name = "smiRename"
        Me.smiRename.Size = New System.Drawing.Size(142, 22)
        Me.smiRename.Text = "Change path"
        '
        'smiAdd
        '
        Me.smiAdd.Image = My.Resources.Resources._16new
        Me.smiAdd.Name = "smiAdd"
        Me.smiAdd.Size = New System.Drawing.Size(142, 22)
        Me.smiAdd.Text = "Add new file"
        '
        'tssAuto
        '
        Me.tssAuto.DropDownButtonWidth = 22
        Me.tssAuto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiOn, Me.smiOff})
        Me.tssAuto.Image = My.Resources.Resources.synch16bw
        Me.tssAuto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssAuto.Name = "tssAuto"
        Me.tssAuto.Size = New System.Drawing.Size(107, 20)
        Me.tssAuto.Text = "Autosynch"
        '
        'smiOn
        '
        Me.smiOn.Image = My.Resources.Resources._16Checked
        Me.smiOn.Name = "smiOn"
        Me.smiOn.Size = New System.Drawing.Size(91, 22)
        Me.smiOn.Text = "On"
        '
        'smiOff
        '
        Me.smiOff.Image = My.Resources.Resources._17Crossed
        Me.smiOff.Name = "smiOff"
        Me.smiOff.Size = New System.Drawing.Size(91, 22)
        Me.smiOff.Text = "Off"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTip1.UseFading = False
        '
        'timTTip
        '
        Me.timTTip.Interval = 3000
        '
        'lblConn
        '
        Me.lblConn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblConn.ForeColor = System.Drawing.Color.Khaki
        Me.lblConn.Location = New System.Drawing.Point(84, 97)
        Me.lblConn.Name = "lblConn"
        Me.lblConn.Size = New System.Drawing.Size(256, 31)
        Me.lblConn.TabIndex = 7
        Me.lblConn.Text = "FTP server je nedostupný."
        Me.lblConn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblConn.Visible = False
        '
        'timConn
        '
        Me.timConn.Interval = 5000
        '
        'frmSynch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.IndianRed
        Me.ClientSize = New System.Drawing.Size(428, 225)
        Me.Controls.Add(Me.lblConn)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lvwSynch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSynch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronizace"
        Me.cmsFile.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwSynch As System.Windows.Forms.ListView
    Friend WithEvents chdStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdAuto As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbConnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpload As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssSelect As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents smiAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssAuto As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents smiOn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiOff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSynch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssFile As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents smiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents timTTip As System.Windows.Forms.Timer
    Friend WithEvents cmsFile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblConn As System.Windows.Forms.Label
    Friend WithEvents timConn As System.Windows.Forms.Timer
End Class
