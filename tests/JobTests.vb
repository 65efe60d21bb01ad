Imports ZenControl.My

''' <summary>
''' One test a job, through the program's own start, forms and config.xml.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Eight option values in the order Config, Options and Edit share: BlocklLocalInput,
    ''' RemoveWallPaper, PollingInterval, DisplaySystrayIcon, CleanUpScript, PingClient,
    ''' PingTimeout, VNCPort. The first-start test expects these from a program that had no
    ''' config.xml.
    ''' </summary>
    ReadOnly Defaults As String() = {"False", "True", "1000", "True", "False", "True", "1000", "5900"}
    ''' <summary>
    ''' Each entry differs from the one at the same place in Defaults, so matching Edited shows that
    ''' all eight values were carried through.
    ''' </summary>
    ReadOnly Edited As String() = {"True", "False", "1500", "False", "True", "False", "700", "6001"}

    ''' <summary>
    ''' The main window's Options handler calls ShowDialog, so this click does not return until the
    ''' dialog closes. The next step's timer was started before this step ran, so that step ticks
    ''' inside the dialog.
    ''' </summary>
    Shared Sub ClickOptions()
        MyProject.Forms.frmMain.cmdOptions.PerformClick()
    End Sub

    ''' <summary>
    ''' Whether OK closes the dialog depends on the port, so callers check frmOptions.Visible
    ''' afterwards.
    ''' </summary>
    Shared Sub PressOK(ByVal port As String)
        MyProject.Forms.frmOptions.txbPort.Text = port
        MyProject.Forms.frmOptions.cmdOK.PerformClick()
    End Sub

    ''' <summary>
    ''' What frmError shows, as "location|number|description"; then its Close is clicked.
    ''' </summary>
    Shared Function CloseError() As String
        ' Reads the labels before clicking Close, so this must run as a step while frmError is
        ' open.
        With MyProject.Forms.frmError
            CloseError = .lblErrorLocation.Text & "|" & .lblErrorNumber.Text & "|" & .txtErrorDescription.Text
            .cmdClose.PerformClick()
        End With
    End Function

    <Fact>
    Public Sub StartListsTheAddressesInFileOrder()
        ' Config numbers the clients 0 and 1 in argument order. Putting host-b first shows that
        ' the list keeps file order and is not sorted.
        NewWorkingDirectory(Config(Defaults, "host-b", "host-a"))
        Dim listed As String() = Nothing
        Assert.True(Start(Sub() listed = Addresses()))
        Assert.Equal({"host-b", "host-a"}, listed)
    End Sub

    <Fact>
    Public Sub FirstStartWritesAndLoadsTheDefaultConfig()
        ' No config.xml exists here, so Load has to create the default file and then read it.
        NewWorkingDirectory()
        Dim loaded As String() = Nothing, listed As String() = Nothing
        Assert.True(Start(Sub()
                              loaded = Options()
                              listed = Addresses()
                          End Sub))
        Assert.Equal(Defaults, loaded)
        Assert.Empty(listed)
        ' Checks the file on disk as well as the form, so the default has really been written and
        ' not only shown.
        Assert.Contains("<VNCPort>5900</VNCPort>", IO.File.ReadAllText("config.xml"))
    End Sub

    <Fact>
    Public Sub OptionsShowsTheLoadedValuesAndTheTrackBarsMoveTheirLabels()
        NewWorkingDirectory(Config(Edited))
        ' OnScroll is protected. Invoking it raises the Scroll event a user drag would raise,
        ' which setting Value from code does not.
        Dim onScroll = GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Assert.True(Start(AddressOf ClickOptions,
                          Sub()
                              With MyProject.Forms.frmOptions
                                  Assert.Equal(Edited, Options())
                                  Assert.Equal("Poll Interval: 1500 MS", .lblPollInterval.Text)
                                  Assert.Equal("Ping Timeout: 700 MS", .lblPingTimeout.Text)
                                  Assert.Equal("Ping client before attempting connection.", .ttpOptions.GetToolTip(.chkPing))
                                  .tkbPollInterval.Value = 300
                                  onScroll.Invoke(.tkbPollInterval, {EventArgs.Empty})
                                  .tkbPingTimeout.Value = 900
                                  onScroll.Invoke(.tkbPingTimeout, {EventArgs.Empty})
                                  Assert.Equal("Poll Interval: 300 MS", .lblPollInterval.Text)
                                  Assert.Equal("Ping Timeout: 900 MS", .lblPingTimeout.Text)
                                  ' Cancel closes the dialog, so ClickOptions returns and the
                                  ' queued last step can close the main window.
                                  .cmdCancel.PerformClick()
                              End With
                          End Sub))
    End Sub

    <Fact>
    Public Sub OkSavesTheEditsAndTheNextStartLoadsThem()
        ' Two addresses are included so the later check shows that saving options keeps the
        ' connection list.
        NewWorkingDirectory(Config(Defaults, "host-b", "host-a"))
        Assert.True(Start(AddressOf ClickOptions,
                          Sub()
                              Edit(Edited)
                              MyProject.Forms.frmOptions.cmdOK.PerformClick()
                          End Sub))
        Dim loaded As String() = Nothing, listed As String() = Nothing
        ' A second Start in the same working directory reads the config.xml that ConfigSave wrote
        ' after the dialog closed.
        Assert.True(Start(Sub()
                              loaded = Options()
                              listed = Addresses()
                          End Sub))
        Assert.Equal(Edited, loaded)
        Assert.Equal({"host-b", "host-a"}, listed)
    End Sub

    <Fact>
    Public Sub OkKeepsTheDialogOpenUnlessThePortIsFrom1023To65535()
        NewWorkingDirectory(Config(Defaults))
        Dim steps As New List(Of Action) From {AddressOf ClickOptions}
        ' The rejected cases are non-numeric, just below 1023, just above 65535 and not a whole
        ' number. For each one the test presses OK, closes whatever window that opened and checks
        ' the dialog is still visible.
        For Each port In {"abc", "1022", "65536", "5900.5"}
            steps.Add(Sub() PressOK(port))
            steps.Add(Sub()
                          ' PressOK blocks while the opened window is modal, so this step ticks
                          ' inside it. The last open form is taken as that window and must not be
                          ' the dialog itself.
                          Dim message = Windows.Forms.Application.OpenForms(Windows.Forms.Application.OpenForms.Count - 1)
                          Assert.IsNotType(Of frmOptions)(message)
                          message.Close()
                      End Sub)
            steps.Add(Sub() Assert.True(MyProject.Forms.frmOptions.Visible, port))
        Next
        ' Both ends of the range are accepted. After 1023 closes the dialog, ClickOptions opens it
        ' again to try 65535.
        steps.AddRange({Sub() PressOK("1023"),
                        Sub() Assert.False(MyProject.Forms.frmOptions.Visible),
                        AddressOf ClickOptions,
                        Sub() PressOK("65535"),
                        Sub() Assert.False(MyProject.Forms.frmOptions.Visible)})
        Assert.True(Start(steps.ToArray()))
    End Sub

    <Fact>
    Public Sub CancelPutsBackTheValuesTheDialogOpenedWithAlsoAfterAnOk()
        ' The first OK saves Edited, so the second opening starts from Edited. That opening edits
        ' back to Defaults and cancels, and Cancel must restore Edited, label included.
        NewWorkingDirectory(Config(Defaults))
        Dim restored As String() = Nothing, label As String = Nothing
        Assert.True(Start(AddressOf ClickOptions,
                          Sub()
                              Edit(Edited)
                              MyProject.Forms.frmOptions.cmdOK.PerformClick()
                          End Sub,
                          AddressOf ClickOptions,
                          Sub()
                              Edit(Defaults)
                              MyProject.Forms.frmOptions.cmdCancel.PerformClick()
                          End Sub,
                          Sub()
                              ' This step runs after the dialog has closed. It reads the default
                              ' frmOptions instance, which still holds what Cancel left.
                              restored = Options()
                              label = MyProject.Forms.frmOptions.lblPollInterval.Text
                          End Sub))
        Assert.Equal(Edited, restored)
        Assert.Equal("Poll Interval: 1500 MS", label)
    End Sub

    <Fact>
    Public Sub ClearConnectionsEmptiesTheListAtOnceAndCancelKeepsItEmpty()
        ' Clear must empty the main window's list at once. Cancel does not undo it, and the
        ' ConfigSave after the dialog writes no Client elements.
        NewWorkingDirectory(Config(Defaults, "host-b", "host-a"))
        Dim afterClear, afterCancel As Integer
        Assert.True(Start(AddressOf ClickOptions,
                          Sub()
                              MyProject.Forms.frmOptions.cmdClear.PerformClick()
                              afterClear = Addresses().Length
                              MyProject.Forms.frmOptions.cmdCancel.PerformClick()
                          End Sub,
                          Sub() afterCancel = Addresses().Length))
        Assert.Equal(0, afterClear)
        Assert.Equal(0, afterCancel)
        Assert.DoesNotContain("<Client>", IO.File.ReadAllText("config.xml"))
    End Sub

    <Fact>
    Public Sub AboutOpensFromOptionsAndOkClosesIt()
        NewWorkingDirectory(Config(Defaults))
        ' The About click blocks while frmAbout is shown, so the following step ticks inside
        ' frmAbout.
        Assert.True(Start(AddressOf ClickOptions,
                          Sub() MyProject.Forms.frmOptions.cmdAbout.PerformClick(),
                          Sub()
                              With MyProject.Forms.frmAbout
                                  Assert.True(.Visible)
                                  Assert.NotEmpty(.txtAbout.Text)
                                  Assert.NotNull(.PictureBox1.Image)
                                  .cmdOK.PerformClick()
                              End With
                          End Sub,
                          Sub()
                              Assert.False(MyProject.Forms.frmAbout.Visible)
                              MyProject.Forms.frmOptions.cmdCancel.PerformClick()
                          End Sub))
    End Sub

    ''' <summary>
    ''' Each case breaks one element: a truncated closing tag, a missing VNCPort, or a
    ''' PollingInterval value that the load rejects. Closing the error ends the program before the
    ''' last step, so Start returns False.
    ''' </summary>
    <Theory>
    <InlineData("<BlocklLocalInput>False</BlocklLocalInput>", "<BlocklLocalInput>False")>
    <InlineData("<VNCPort>5900</VNCPort>", "")>
    <InlineData("<PollingInterval>1000</PollingInterval>", "<PollingInterval>5000</PollingInterval>")>
    Public Sub AnUnreadableConfigShowsTheErrorAndCloseEndsTheProgram(ByVal element As String, ByVal replacement As String)
        NewWorkingDirectory(Config(Defaults).Replace(element, replacement))
        Dim shown As String = Nothing
        Assert.False(Start(Sub() shown = CloseError()))
        Dim parts = shown.Split("|"c)
        Assert.Equal("Loading config file.", parts(0))
        ' An error number must have been filled in instead of the N/A placeholder.
        Assert.NotEqual("N/A", parts(1))
        Assert.NotEmpty(parts(2))
    End Sub

    <Fact>
    Public Sub AFailedSaveShowsTheErrorAndTheProgramGoesOn()
        NewWorkingDirectory(Config(Defaults))
        Dim shown As String = Nothing
        Assert.True(Start(Sub()
                              ' After Load has run, a directory takes the place of config.xml, so
                              ' the save that follows the dialog's OK cannot write the file.
                              IO.File.Delete("config.xml")
                              IO.Directory.CreateDirectory("config.xml")
                              ClickOptions()
                          End Sub,
                          Sub() MyProject.Forms.frmOptions.cmdOK.PerformClick(),
                          Sub() shown = CloseError()))
        ' Start still returns True, so the program went on after the save error was closed.
        Assert.StartsWith("Saving config.|", shown)
    End Sub

    <Fact>
    Public Sub ADefaultConfigThatCantBeWrittenShowsTheError()
        NewWorkingDirectory()
        ' A directory at config.xml's path makes writing the default file fail.
        IO.Directory.CreateDirectory("config.xml")
        Dim shown As String = Nothing
        ' Two error windows are closed in turn, and only the first one's text is checked. The
        ' program then ends before the last step.
        Assert.False(Start(Sub() shown = CloseError(),
                           Sub() CloseError()))
        Assert.StartsWith("Creating default config.|", shown)
    End Sub
End Class
