<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcess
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
        Me.lvwProcess = New System.Windows.Forms.ListView()
        Me.chdID = New System.Windows.Forms.ColumnHeader()
        Me.chdName = New System.Windows.Forms.ColumnHeader()
        Me.chdTitle = New System.Windows.Forms.ColumnHeader()
        Me.chdPriority = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        ' 
        ' lvwProcess
        ' 
        Me.lvwProcess.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvwProcess.BackColor = System.Drawing.Color.Linen
        Me.lvwProcess.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdID, Me.chdName, Me.chdPriority, Me.chdTitle})
        Me.lvwProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwProcess.FullRowSelect = True
        Me.lvwProcess.HideSelection = False
        Me.lvwProcess.HoverSelection = True
        Me.lvwProcess.Location = New System.Drawing.Point(0, 0)
        Me.lvwProcess.MultiSelect = False
        Me.lvwProcess.Name = "lvwProcess"
        Me.lvwProcess.Size = New System.Drawing.Size(551, 324)
        Me.lvwProcess.TabIndex = 0
        Me.lvwProcess.UseCompatibleStateImageBehavior = False
        Me.lvwProcess.View = System.Windows.Forms.View.Details
        ' 
        ' chdID
        ' 
        Me.chdID.Tag = "integer"
        Me.chdID.Text = "Process ID"
        Me.chdID.Width = 70
        ' 
        ' chdName
        ' 
        Me.chdName.Tag = "string"
        Me.chdName.Text = "Process Name"
        Me.chdName.Width = 100
        ' 
        ' chdTitle
        ' 
        Me.chdTitle.Tag = "string"
        Me.chdTitle.Text = "Main Window Title"
        Me.chdTitle.Width = 300
        ' 
        ' chdPriority
        ' 
        Me.chdPriority.Text = "Priority"
        Me.chdPriority.Width = 50
        ' 
        ' frmProcess
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 324)
        Me.Controls.Add(Me.lvwProcess)
        Me.MinimizeBox = False
        Me.Name = "frmProcess"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select running window"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwProcess As System.Windows.Forms.ListView
    Friend WithEvents chdID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdPriority As System.Windows.Forms.ColumnHeader
End Class
