''' <summary>
''' Keeps the application's settings and its list of remote computers in config.xml in the working
''' directory, moving them between that file and the options and main forms. ConfigLoad creates a
''' default file through CreateDefaultConfig when none exists, then copies each option into
''' frmOptions controls and each client address into the main combo box. ConfigSave does the
''' reverse, rebuilding the whole file from the current controls. Both writers go through
''' ConfigWriteOptions, so element names and order match what ConfigLoad reads, and any failure is
''' shown in frmError.
''' </summary>
Public Class clsXMLOps

    Public Sub ConfigLoad()

        Dim xmlDoc As New System.Xml.XmlDocument
        Dim strNumber, strAddress, strBlockLocalInput, strRemoveWallPaper, strPollingInterval, strDisplaySystrayIcon, strCleanUpScript, strPingClient, strPingTimeout, strVNCPort As String

        'Load the config if it exists, if not create the config.
        Try
            ' The check builds the full path from the current directory while Load uses the bare
            ' relative name; both point at the same file because relative paths resolve against
            ' the current directory.
            If Not System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\config.xml") Then
                CreateDefaultConfig()
            End If
            ' With no resolver, loading does not fetch any external DTD or entity the document
            ' references.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load("config.xml")


            'Clear Combobox
            frmMain.cmbCompName.Items.Clear()

            'Get options, select all future nodes based on options
            Dim xmlNode As System.Xml.XmlNode
            Dim xmlNodeList As System.Xml.XmlNodeList
            xmlNode = xmlDoc.SelectSingleNode("/Configuration/ConnectionOptions")
            ' Each lookup returns Nothing if the element is absent, so a config missing any option
            ' raises an exception and falls into the Catch below.
            strBlockLocalInput = xmlNode("BlocklLocalInput").InnerText
            strRemoveWallPaper = xmlNode("RemoveWallPaper").InnerText
            strPollingInterval = xmlNode("PollingInterval").InnerText
            strDisplaySystrayIcon = xmlNode("DisplaySystrayIcon").InnerText
            strCleanUpScript = xmlNode("CleanUpScript").InnerText
            strPingClient = xmlNode("PingClient").InnerText
            strPingTimeout = xmlNode("PingTimeout").InnerText
            strVNCPort = xmlNode("VNCPort").InnerText

            'Set the options in frmoptions

            frmOptions.chkBlockLocal.Checked = strBlockLocalInput
            ' The strings are converted implicitly, so "True"/"False" become Booleans and the
            ' numbers become trackbar values; text that cannot convert, or a number outside a
            ' trackbar's range, throws into the Catch.
            frmOptions.chkRemoveWallpaper.Checked = strRemoveWallPaper
            frmOptions.tkbPollInterval.Value = strPollingInterval
            frmOptions.lblPollInterval.Text = "Poll Interval: " & strPollingInterval & " MS"
            frmOptions.chkSystray.Checked = strDisplaySystrayIcon
            frmOptions.chkCleanup.Checked = strCleanUpScript
            frmOptions.chkPing.Checked = strPingClient
            frmOptions.tkbPingTimeout.Value = strPingTimeout
            frmOptions.lblPingTimeout.Text = "Ping Timeout: " & strPingTimeout & " MS"
            frmOptions.txbPort.Text = strVNCPort


            'Select the connection list.
            xmlNodeList = xmlDoc.SelectNodes("/Configuration/ConnectionList/Client")

            'Save each one to a combobox item
            For Each xmlNode In xmlNodeList
                strNumber = xmlNode("Number").InnerText
                strAddress = xmlNode("Address").InnerText
                ' Only the address is shown; list order becomes the numbering that ConfigSave
                ' writes back.
                frmMain.cmbCompName.Items.Add(strAddress)

            Next

        Catch
            frmError.lblErrorNumber.Text = Err.Number
            frmError.lblErrorLocation.Text = "Loading config file."
            frmError.txtErrorDescription.Text = Err.Description
            frmError.ShowDialog()
            ' A failed load ends the application's message loop rather than running with unset
            ' options.
            Application.ExitThread()
        End Try

    End Sub
    Public Sub CreateDefaultConfig()
        Try
            'Make a blank config file.
            Dim xmlwrite As New System.Xml.XmlTextWriter("config.xml", System.Text.Encoding.UTF8)
            ' The writer above replaces any existing config.xml; passing True marks the document
            ' standalone in its XML declaration.
            xmlwrite.WriteStartDocument(True)
            xmlwrite.Formatting = Xml.Formatting.Indented
            xmlwrite.Indentation = 5
            xmlwrite.WriteStartElement("Configuration") '0 indent

            'Options
            xmlwrite.WriteStartElement("ConnectionOptions")
            ' Defaults in element order: local input not blocked, wallpaper removed, 1000 ms poll,
            ' tray icon shown, no cleanup script, ping on with a 1000 ms timeout, port 5900.
            ConfigWriteOptions("False", "True", "1000", "True", "False", "True", "1000", "5900", xmlwrite)
            xmlwrite.WriteEndElement()
            'End Options

            'ConnectionList
            xmlwrite.WriteStartElement("ConnectionList")
            ' Left empty, so a first load puts no clients in the combo box.
            xmlwrite.WriteEndElement()
            'End ConnectionList

            xmlwrite.WriteEndElement()
            ' Close writes the closing tags and releases the file before ConfigLoad reads it.
            xmlwrite.Close()
            'Done
        Catch
            frmError.lblErrorNumber.Text = Err.Number
            frmError.lblErrorLocation.Text = "Creating default config."
            frmError.txtErrorDescription.Text = Err.Description
            frmError.ShowDialog()
            Application.ExitThread()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Client element with Number and Address children, the shape ConfigLoad reads back;
    ''' the caller must already have ConnectionList open.
    ''' </summary>
    Public Sub ConfigWriteConnections(ByVal strNumber As String, ByVal strAddress As String, ByVal xmlwrite As Xml.XmlTextWriter)


        xmlwrite.WriteStartElement("Client")
        xmlwrite.WriteStartElement("Number")
        xmlwrite.WriteString(strNumber)
        xmlwrite.WriteEndElement()

        xmlwrite.WriteStartElement("Address")
        xmlwrite.WriteString(strAddress)
        xmlwrite.WriteEndElement()

        xmlwrite.WriteEndElement()

    End Sub
    ''' <summary>
    ''' ConfigLoad looks these elements up by name, so renaming one here must be mirrored there,
    ''' including the BlocklLocalInput spelling.
    ''' </summary>
    Private Sub ConfigWriteOptions(ByVal strBlockLocal As String, ByVal strWallpaper As String, ByVal strPollInterval As String, ByVal strSystray As String, ByVal strCleanup As String, ByVal strPingClient As String, ByVal strPingTimeout As String, ByVal strVNCPort As String, ByVal xmlWrite As Xml.XmlTextWriter)

        xmlWrite.WriteStartElement("BlocklLocalInput")
        xmlWrite.WriteString(strBlockLocal)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("RemoveWallPaper")
        xmlWrite.WriteString(strWallpaper)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("PollingInterval")
        xmlWrite.WriteString(strPollInterval)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("DisplaySystrayIcon")
        xmlWrite.WriteString(strSystray)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("CleanUpScript")
        xmlWrite.WriteString(strCleanup)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("PingClient")
        xmlWrite.WriteString(strPingClient)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("PingTimeout")
        xmlWrite.WriteString(strPingTimeout)
        xmlWrite.WriteEndElement()

        xmlWrite.WriteStartElement("VNCPort")
        xmlWrite.WriteString(strVNCPort)
        xmlWrite.WriteEndElement()


    End Sub

    Public Sub ConfigSave()


        Try

            'Make a new config file.
            Dim xmlwrite As New System.Xml.XmlTextWriter("config.xml", System.Text.Encoding.UTF8)
            xmlwrite.WriteStartDocument(True)
            xmlwrite.Formatting = Xml.Formatting.Indented
            xmlwrite.Indentation = 5
            xmlwrite.WriteStartElement("Configuration") '0 indent
            'Options
            xmlwrite.WriteStartElement("ConnectionOptions")
            ' CStr on a Checked value yields "True" or "False", which ConfigLoad converts back;
            ' the port text is written exactly as typed.
            ConfigWriteOptions(CStr(frmOptions.chkBlockLocal.Checked), CStr(frmOptions.chkRemoveWallpaper.Checked), CStr(frmOptions.tkbPollInterval.Value), CStr(frmOptions.chkSystray.Checked), CStr(frmOptions.chkCleanup.Checked), CStr(frmOptions.chkPing.Checked), CStr(frmOptions.tkbPingTimeout.Value), frmOptions.txbPort.Text, xmlwrite)
            xmlwrite.WriteEndElement()
            'ConnectionList
            xmlwrite.WriteStartElement("ConnectionList")

            'Write all the connection data.
            Dim intCounter As Integer

            ' Numbers follow combo box position: with three addresses, the Clients get Numbers 0,
            ' 1 and 2, the Integer being converted to String for the parameter.
            For intCounter = 0 To frmMain.cmbCompName.Items.Count - 1
                ConfigWriteConnections(intCounter, frmMain.cmbCompName.Items.Item(intCounter).ToString, xmlwrite)
            Next


            xmlwrite.WriteEndElement()
            xmlwrite.Close()

        Catch
            frmError.lblErrorNumber.Text = Err.Number
            frmError.lblErrorLocation.Text = "Saving config."
            frmError.txtErrorDescription.Text = Err.Description
            ' Unlike a load failure, a save failure only reports the error and leaves the
            ' application running.
            frmError.ShowDialog()
        End Try

    End Sub


End Class
