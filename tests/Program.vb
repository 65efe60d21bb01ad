Imports ZenControl.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as a user does, through My.Application and the default form instances,
''' on a new thread, so that each start gets new forms. Each step runs on its own timer tick,
''' inside whatever window or dialog is open then.
''' </summary>
Module Program

    ''' <summary>
    ''' Makes a new empty working directory, with config.xml holding config unless it is Nothing.
    ''' </summary>
    Sub NewWorkingDirectory(Optional ByVal config As String = Nothing)
        Dim directory = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(directory)
        IO.Directory.SetCurrentDirectory(directory)
        If config IsNot Nothing Then IO.File.WriteAllText("config.xml", config)
    End Sub

    ''' <summary>
    ''' A config.xml with the eight options in the order ConfigWriteOptions writes them.
    ''' </summary>
    Function Config(ByVal options() As String, ParamArray addresses() As String) As String
        Dim names = {"BlocklLocalInput", "RemoveWallPaper", "PollingInterval", "DisplaySystrayIcon", "CleanUpScript", "PingClient", "PingTimeout", "VNCPort"}
        Return "<Configuration><ConnectionOptions>" & String.Concat(names.Select(Function(name, i) $"<{name}>{options(i)}</{name}>")) &
            "</ConnectionOptions><ConnectionList>" & String.Concat(addresses.Select(Function(address, i) $"<Client><Number>{i}</Number><Address>{address}</Address></Client>")) &
            "</ConnectionList></Configuration>"
    End Function

    ''' <summary>
    ''' The eight options as frmOptions holds them, in the same order.
    ''' </summary>
    Function Options() As String()
        With MyProject.Forms.frmOptions
            Return {CStr(.chkBlockLocal.Checked), CStr(.chkRemoveWallpaper.Checked), CStr(.tkbPollInterval.Value), CStr(.chkSystray.Checked), CStr(.chkCleanup.Checked), CStr(.chkPing.Checked), CStr(.tkbPingTimeout.Value), .txbPort.Text}
        End With
    End Function

    ''' <summary>
    ''' Sets the eight options on frmOptions, in the same order.
    ''' </summary>
    Sub Edit(ByVal values() As String)
        With MyProject.Forms.frmOptions
            .chkBlockLocal.Checked = values(0)
            .chkRemoveWallpaper.Checked = values(1)
            .tkbPollInterval.Value = values(2)
            .chkSystray.Checked = values(3)
            .chkCleanup.Checked = values(4)
            .chkPing.Checked = values(5)
            .tkbPingTimeout.Value = values(6)
            .txbPort.Text = values(7)
        End With
    End Sub

    Function Addresses() As String()
        Return MyProject.Forms.frmMain.cmbCompName.Items.Cast(Of Object).Select(Function(item) item.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Starts the program in the working directory and runs the steps; a last step closes the
    ''' main window. Returns False when the program ended before that last step.
    ''' </summary>
    Function Start(ParamArray steps() As Action) As Boolean
        Dim running As Boolean
        failure = Nothing
        pending = New Queue(Of Action)(steps)
        pending.Enqueue(Sub()
                            running = True
                            MyProject.Forms.frmMain.Close()
                        End Sub)
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   RunLater()
                                                   MyProject.Application.Run(New String() {})
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        If Not thread.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The program did not end.")
        If failure IsNot Nothing Then Throw New Exception("A step failed: " & failure.Message, failure)
        Return running
    End Function

    Private pending As Queue(Of Action)
    Private failure As Exception

    ''' <summary>
    ''' The next step's timer starts before this step runs, so that it ticks inside a dialog this
    ''' step opens. After a failure each tick closes the top window until the program ends.
    ''' </summary>
    Private Sub RunLater()
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   timer.Dispose()
                                   Dim open = Windows.Forms.Application.OpenForms
                                   If failure IsNot Nothing Then
                                       RunLater()
                                       If open.Count = 0 Then Windows.Forms.Application.ExitThread() Else open(open.Count - 1).Close()
                                   ElseIf pending.Count > 0 Then
                                       Dim stepNow = pending.Dequeue()
                                       RunLater()
                                       Try
                                           stepNow()
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                   End If
                               End Sub
        timer.Start()
    End Sub
End Module
