<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkBlockLocal = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblPingTimeout = New System.Windows.Forms.Label()
        Me.tkbPingTimeout = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txbPort = New System.Windows.Forms.TextBox()
        Me.chkPing = New System.Windows.Forms.CheckBox()
        Me.chkSystray = New System.Windows.Forms.CheckBox()
        Me.chkCleanup = New System.Windows.Forms.CheckBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.lblPollInterval = New System.Windows.Forms.Label()
        Me.chkRemoveWallpaper = New System.Windows.Forms.CheckBox()
        Me.ttpOptions = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAbout = New System.Windows.Forms.Button()
        Me.tkbPollInterval = New System.Windows.Forms.TrackBar()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tkbPingTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbPollInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(123, 181)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(66, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(195, 181)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(66, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkBlockLocal
        '
        Me.chkBlockLocal.AutoSize = True
        Me.chkBlockLocal.Location = New System.Drawing.Point(6, 19)
        Me.chkBlockLocal.Name = "chkBlockLocal"
        Me.chkBlockLocal.Size = New System.Drawing.Size(109, 17)
        Me.chkBlockLocal.TabIndex = 2
        Me.chkBlockLocal.Text = "Block Local Input"
        Me.chkBlockLocal.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPingTimeout)
        Me.GroupBox1.Controls.Add(Me.tkbPingTimeout)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txbPort)
        Me.GroupBox1.Controls.Add(Me.chkPing)
        Me.GroupBox1.Controls.Add(Me.lblPollInterval)
        Me.GroupBox1.Controls.Add(Me.chkSystray)
        Me.GroupBox1.Controls.Add(Me.tkbPollInterval)
        Me.GroupBox1.Controls.Add(Me.chkCleanup)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.chkRemoveWallpaper)
        Me.GroupBox1.Controls.Add(Me.chkBlockLocal)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(249, 169)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'lblPingTimeout
        '
        Me.lblPingTimeout.AutoSize = True
        Me.lblPingTimeout.Location = New System.Drawing.Point(122, 143)
        Me.lblPingTimeout.Name = "lblPingTimeout"
        Me.lblPingTimeout.Size = New System.Drawing.Size(72, 13)
        Me.lblPingTimeout.TabIndex = 12
        Me.lblPingTimeout.Text = "Ping Timeout:"
        '
        'tkbPingTimeout
        '
        Me.tkbPingTimeout.Location = New System.Drawing.Point(122, 108)
        Me.tkbPingTimeout.Maximum = 2500
        Me.tkbPingTimeout.Minimum = 50
        Me.tkbPingTimeout.Name = "tkbPingTimeout"
        Me.tkbPingTimeout.Size = New System.Drawing.Size(104, 45)
        Me.tkbPingTimeout.TabIndex = 11
        Me.tkbPingTimeout.TickFrequency = 100
        Me.tkbPingTimeout.Value = 100
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(123, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "VNC Port:"
        '
        'txbPort
        '
        Me.txbPort.Location = New System.Drawing.Point(126, 32)
        Me.txbPort.Name = "txbPort"
        Me.txbPort.Size = New System.Drawing.Size(100, 20)
        Me.txbPort.TabIndex = 9
        '
        'chkPing
        '
        Me.chkPing.AutoSize = True
        Me.chkPing.Location = New System.Drawing.Point(6, 111)
        Me.chkPing.Name = "chkPing"
        Me.chkPing.Size = New System.Drawing.Size(76, 17)
        Me.chkPing.TabIndex = 8
        Me.chkPing.Text = "Ping Client"
        Me.chkPing.UseVisualStyleBackColor = True
        '
        'chkSystray
        '
        Me.chkSystray.AutoSize = True
        Me.chkSystray.Location = New System.Drawing.Point(6, 88)
        Me.chkSystray.Name = "chkSystray"
        Me.chkSystray.Size = New System.Drawing.Size(108, 17)
        Me.chkSystray.TabIndex = 7
        Me.chkSystray.Text = "System Tray Icon"
        Me.chkSystray.UseVisualStyleBackColor = True
        '
        'chkCleanup
        '
        Me.chkCleanup.AutoSize = True
        Me.chkCleanup.Location = New System.Drawing.Point(6, 65)
        Me.chkCleanup.Name = "chkCleanup"
        Me.chkCleanup.Size = New System.Drawing.Size(95, 17)
        Me.chkCleanup.TabIndex = 6
        Me.chkCleanup.Text = "Cleanup Script"
        Me.chkCleanup.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(6, 134)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(109, 23)
        Me.cmdClear.TabIndex = 5
        Me.cmdClear.Text = "Clear Connections"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'lblPollInterval
        '
        Me.lblPollInterval.AutoSize = True
        Me.lblPollInterval.Location = New System.Drawing.Point(123, 92)
        Me.lblPollInterval.Name = "lblPollInterval"
        Me.lblPollInterval.Size = New System.Drawing.Size(65, 13)
        Me.lblPollInterval.TabIndex = 5
        Me.lblPollInterval.Text = "Poll Interval:"
        '
        'chkRemoveWallpaper
        '
        Me.chkRemoveWallpaper.AutoSize = True
        Me.chkRemoveWallpaper.Location = New System.Drawing.Point(6, 42)
        Me.chkRemoveWallpaper.Name = "chkRemoveWallpaper"
        Me.chkRemoveWallpaper.Size = New System.Drawing.Size(117, 17)
        Me.chkRemoveWallpaper.TabIndex = 3
        Me.chkRemoveWallpaper.Text = "Remove Wallpaper"
        Me.chkRemoveWallpaper.UseVisualStyleBackColor = True
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(12, 181)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(66, 23)
        Me.cmdAbout.TabIndex = 5
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'tkbPollInterval
        '
        Me.tkbPollInterval.Location = New System.Drawing.Point(122, 58)
        Me.tkbPollInterval.Maximum = 2000
        Me.tkbPollInterval.Minimum = 150
        Me.tkbPollInterval.Name = "tkbPollInterval"
        Me.tkbPollInterval.Size = New System.Drawing.Size(104, 45)
        Me.tkbPollInterval.TabIndex = 13
        Me.tkbPollInterval.TickFrequency = 100
        Me.tkbPollInterval.Value = 150
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(273, 220)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.Text = "Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tkbPingTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbPollInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chkBlockLocal As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblPollInterval As System.Windows.Forms.Label
    Friend WithEvents chkRemoveWallpaper As System.Windows.Forms.CheckBox
    Friend WithEvents chkCleanup As System.Windows.Forms.CheckBox
    Friend WithEvents chkSystray As System.Windows.Forms.CheckBox
    Friend WithEvents ttpOptions As System.Windows.Forms.ToolTip
    Friend WithEvents tkbPingTimeout As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txbPort As System.Windows.Forms.TextBox
    Friend WithEvents chkPing As System.Windows.Forms.CheckBox
    Friend WithEvents lblPingTimeout As System.Windows.Forms.Label
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents tkbPollInterval As System.Windows.Forms.TrackBar
End Class
