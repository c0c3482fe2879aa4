<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SysTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SysTray2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SysTray3 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.smiAlarmClock = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiPrograms = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiSynchronize = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiEndProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiShutdownSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssTray = New System.Windows.Forms.ToolStripSeparator()
        Me.smiOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'SysTray
        '
        Me.SysTray.ContextMenuStrip = Me.cmsTray
        Me.SysTray.Icon = My.Resources.Resources.bulb
        Me.SysTray.Text = "SeltaVik"
        Me.SysTray.Visible = True
        Me.SysTray2.ContextMenuStrip = Me.cmsTray
        Me.SysTray2.Icon = My.Resources.Resources.bulb
        Me.SysTray2.Text = "SeltaVik"
        Me.SysTray3.ContextMenuStrip = Me.cmsTray
        Me.SysTray3.Icon = My.Resources.Resources.bulb
        Me.SysTray3.Text = "SeltaVik"
        '
        'cmsTray
        '
        Me.cmsTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiAlarmClock, Me.smiCalculator, Me.smiPrograms, Me.smiSynchronize, Me.smiScreen, Me.smiEndProgram, Me.smiShutdownSystem, Me.tssTray, Me.smiOptions, Me.smiExit})
        Me.cmsTray.Name = "cmsTray"
        Me.smiAlarmClock.Image = My.Resources.Resources.alarm
        Me.smiAlarmClock.Name = "smiAlarmClock"
        Me.smiCalculator.Image = My.Resources.Resources.calc
        Me.smiCalculator.Name = "smiCalculator"
        Me.smiPrograms.Image = My.Resources.Resources.seltavik1
        Me.smiPrograms.Name = "smiPrograms"
        Me.smiSynchronize.Image = My.Resources.Resources.synch16
        Me.smiSynchronize.Name = "smiSynchronize"
        Me.smiScreen.Image = My.Resources.Resources.display16
        Me.smiScreen.Name = "smiScreen"
        Me.smiEndProgram.Image = My.Resources.Resources._end
        Me.smiEndProgram.Name = "smiEndProgram"
        Me.smiShutdownSystem.Image = My.Resources.Resources.shutdown
        Me.smiShutdownSystem.Name = "smiShutdownSystem"
        Me.smiOptions.Image = My.Resources.Resources.setting
        Me.smiOptions.Name = "smiOptions"
        Me.smiExit.Name = "smiExit"
        '
        'imgIcons
        '
        Me.imgIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgIcons.ImageSize = New System.Drawing.Size(16, 16)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(150, 100)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SeltaVik"
        Me.TopMost = True
        Me.cmsTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SysTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents SysTray2 As System.Windows.Forms.NotifyIcon
    Friend WithEvents SysTray3 As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents smiAlarmClock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiCalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiPrograms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiSynchronize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiEndProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiShutdownSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssTray As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents smiOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgIcons As System.Windows.Forms.ImageList
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
End Class
