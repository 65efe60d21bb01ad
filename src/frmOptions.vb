''' <summary>
''' Snapshots the option controls when the form loads and puts them back when it closes without OK,
''' so Cancel or the close box throw away edits while OK keeps them. The snapshot fields store the
''' Boolean and numeric values as strings, which are converted back implicitly on restore. blnSave
''' links OK to the close handler, and OK sets it only after the port text passes validation. Clear
''' acts on frmMain's computer list at once and is not part of this undo.
''' </summary>
Public Class frmOptions
    Dim strBlockLocal As String
    Dim strRemoveWallpaper As String
    Dim strCleanUp As String
    Dim strSystray As String
    Dim strPing As String
    Dim strVNCPort As String
    Dim strPollInterval As String
    Dim strPingTimeout As String
    Dim blnSave As Boolean
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ttpOptions.SetToolTip(chkBlockLocal, "Disable a client's ability to use the keyboard and mouse.")
        ttpOptions.SetToolTip(chkRemoveWallpaper, "Do not display client system's wallpaper (saves bandwidth).")
        ttpOptions.SetToolTip(chkCleanup, "Places registry keys on client to clean up in the event Zen Control fails to on disconnect.")
        ttpOptions.SetToolTip(chkSystray, "Show VNC server's icon in client's system tray.")
        ttpOptions.SetToolTip(tkbPollInterval, "Time in MS between screen refreshes.  Slower times yield smoother screens, but is more bandwidth intensive.")
        ttpOptions.SetToolTip(cmdClear, "Clears list of previously connected clients.")
        ttpOptions.SetToolTip(chkPing, "Ping client before attempting connection.")
        ttpOptions.SetToolTip(tkbPingTimeout, "Set ping timeout in MS.")
        ttpOptions.SetToolTip(txbPort, "Sets port to be used for VNC traffic.")
        ' The snapshot records the values as they stand when the form loads. blnSave is reset so
        ' that any close without OK restores them.
        strBlockLocal = chkBlockLocal.Checked
        strRemoveWallpaper = chkRemoveWallpaper.Checked
        strCleanUp = chkCleanup.Checked
        strSystray = chkSystray.Checked
        strPing = chkPing.Checked
        strVNCPort = txbPort.Text
        strPollInterval = tkbPollInterval.Value
        strPingTimeout = tkbPingTimeout.Value
        blnSave = False

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'Validate port is numeric and whole
        If Not IsNumeric(txbPort.Text) OrElse txbPort.Text Mod 1 <> 0 Then
            MsgBox("VNC Port number must be an integer between 1023 and 65535")
            Exit Sub
        End If
        'Validate port between 1023 and 65535
        If txbPort.Text < 1023 Then
            MsgBox("VNC Port number must be an integer between 1023 and 65535")
            Exit Sub
        End If
        If txbPort.Text > 65535 Then
            MsgBox("VNC Port number must be an integer between 1023 and 65535")
            Exit Sub
        End If

        ' This is set before Close so the FormClosed handler keeps the edited values.
        blnSave = True
        Me.Close()
    End Sub

    Private Sub frmOptions_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        If blnSave = True Then Exit Sub
        ' Restoring is needed because Cancel only closes the form. The labels are rebuilt because
        ' setting Value in code does not raise Scroll.
        chkBlockLocal.Checked = strBlockLocal
        chkRemoveWallpaper.Checked = strRemoveWallpaper
        chkCleanup.Checked = strCleanUp
        chkSystray.Checked = strSystray
        chkPing.Checked = strPing
        txbPort.Text = strVNCPort
        tkbPollInterval.Value = strPollInterval
        tkbPingTimeout.Value = strPingTimeout
        lblPingTimeout.Text = "Ping Timeout: " & tkbPingTimeout.Value & " MS"
        lblPollInterval.Text = "Poll Interval: " & tkbPollInterval.Value & " MS"
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' This takes effect immediately, and Cancel does not undo it because the list is not in
        ' the snapshot.
        frmMain.cmbCompName.Items.Clear()

    End Sub

    Private Sub tkbPingTimeout_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbPingTimeout.Scroll
        ' This keeps the label in step while the user drags the slider.
        lblPingTimeout.Text = "Ping Timeout: " & tkbPingTimeout.Value & " MS"

    End Sub

    Private Sub tkbPollInterval_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbPollInterval.Scroll
        lblPollInterval.Text = "Poll Interval: " & tkbPollInterval.Value & " MS"
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        frmAbout.ShowDialog()
    End Sub
End Class
