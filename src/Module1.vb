Imports System.Xml
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Text
Imports System.IO
''' <summary>
''' Builds an ICA launch file for one published resource and starts a client program with it. The
''' resource data comes from NFuseProtocol XML requests POSTed to /scripts/wpnbr.dll.
''' LaunchICASession calls SaveICAFile, which writes the client settings from Form1. In QuickLaunch
''' mode it first fills and searches the resource list through GetListPubAppsXD7, then calls
''' GetXASrv to get the server address and logon ticket. The public fields are shared state: when
''' QuickLaunch is True the Target* values supply server and credentials, otherwise the Form1
''' controls do. Failures travel back as strings containing "Error", which each caller tests
''' case-insensitively instead of catching exceptions.
''' </summary>
Module Module1

    Public HKCU As String = "Software\Citrix\CitrixQuickLaunch"
    Public icalocation As String = ""
    Public CustomICA As String = ""
    Public PwdE As Integer()
    Public PwdEs As String = ""
    ''' <summary>
    ''' Hotkey combo boxes read by SaveICAFile at indices 1 to 10 only; the declared size gives
    ''' slots 0 to 10, so slot 0 is never read there.
    ''' </summary>
    Public mFuncHK(10) As ComboBox
    Public mShiftHK(10) As ComboBox

    ''' <summary>
    ''' Per-slot hotkey values; SaveICAFile emits a hotkey pair for slot i only when HKchar(i) or
    ''' HKShift(i) is non-empty, but the text it writes comes from the matching combo boxes.
    ''' </summary>
    Public HKchar(10) As String
    Public HKShift(10) As String

    Public ForceDebug As Boolean
    ''' <summary>
    ''' When True, server, user, password and domain come from the Target* fields and the resource
    ''' is located by name, instead of being taken from the user's entries on Form1.
    ''' </summary>
    Public QuickLaunch As Boolean
    ''' <summary>
    ''' When True, error message boxes are suppressed in the launch path, while the event log
    ''' entries are still written.
    ''' </summary>
    Public SilentMode As Boolean
    Public CmdLine As Boolean
    Public Selmevo As Boolean

    ''' <summary>
    ''' In QuickLaunch mode this is placed directly after the scheme in the request URL, so it
    ''' carries any port itself, e.g. "srv:443".
    ''' </summary>
    Public TargetSrv As String = ""
    Public TargetPubApp As String = ""
    Public TargetUser As String = ""
    Public TargetPwd As String = ""
    Public TargetDomain As String = ""
    ''' <summary>
    ''' Receives "Name (Id)###Desktop" entries for resources whose AppData lists an rdp ClientType;
    ''' GetListPubAppsXD7 appends to it without clearing it first.
    ''' </summary>
    Public pubapps As List(Of String) = New List(Of String)

    <DllImport("kernel32.dll")> _
    Private Sub OutputDebugString(ByVal lpOutputString As String)

    End Sub
    ''' <summary>
    ''' Writes to the Windows debug output only when ForceDebug is set, prefixing each message with
    ''' "CQL", the application version and " -- ", so a debug viewer can filter this program's
    ''' lines.
    ''' </summary>
    Public Sub DebugNote(ByVal Out As String)
        If ForceDebug Then
            Trace.AutoFlush = True
            OutputDebugString("CQL " & My.Application.Info.Version.ToString & " -- " & Out)
        End If
    End Sub
    ''' <summary>
    ''' Writes to the Application log under source "CTXCQL" on the local machine; only type "Info"
    ''' or "Error" produces an entry, any other string writes nothing. Failures such as a missing or
    ''' unregistrable source are caught and routed to DebugNote so logging never stops the caller.
    ''' </summary>
    Public Sub LogEvent(ByVal strtext As String, ByVal type As String, ByVal eventid As Integer)
        Try
            Dim LogEntry As New EventLog("Application", Environ("computername"), "CTXCQL")
            If type = "Info" Then
                LogEntry.WriteEntry(strtext, EventLogEntryType.Information, eventid)
            End If
            If type = "Error" Then
                LogEntry.WriteEntry(strtext, EventLogEntryType.Error, eventid)
            End If
        Catch ex As Exception
            DebugNote("Could not log event " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks the broker for the published resources and adds each one to Form1.PubAppList as "Name
    ''' (Id)". Returns "Success##&lt;count&gt;" or "Error##&lt;message&gt;"; SaveICAFile takes the
    ''' text after "##" for its messages. The progress bar and wait cursor are reset on the
    ''' XML-error and success paths.
    ''' </summary>
    Public Function GetListPubAppsXD7(ByVal source As Form, ByVal target As ComboBox, ByVal bar As ProgressBar) As String
        DebugNote("Enter GetListPubAppsXD7()")
        source.Cursor = System.Windows.Forms.Cursors.WaitCursor
        target.Items.Clear()
        bar.Maximum = 10
        bar.Value = 1
        bar.Visible = True
        Dim doc As New XmlDocument
        Dim settings As New XmlWriterSettings
        settings.Indent = True
        settings.NewLineOnAttributes = False
        settings.OmitXmlDeclaration = True
        settings.Encoding = Encoding.UTF8
        ' Both XML functions use the same two fixed file names in %TEMP% and delete them at start
        ' and end, so they depend on being called one after another, never overlapping.
        Dim temp As String = Environ("temp")
        Try
            File.Delete(temp & "\test.xml")
            File.Delete(temp & "\response.xml")
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 Error When trying To delete XML files")
        End Try
        If File.Exists(temp & "\test.xml") Then
            File.Delete(temp & "\test.xml")
        End If
        Dim writer As XmlWriter = XmlWriter.Create(temp & "\test.xml", settings)
        writer.WriteStartDocument()
        ' The DOCTYPE is written raw because XmlWriter offers no simpler way to emit a SYSTEM
        ' identifier before the root element here; the same identifier is later substituted into
        ' responses.
        writer.WriteRaw("<!DOCTYPE NFuseProtocol SYSTEM ""CQLDTD.DLL"">")
        writer.WriteStartElement("NFuseProtocol")
        writer.WriteAttributeString("version", "5.5")
        writer.WriteStartElement("RequestAppData")
        writer.WriteStartElement("Scope")
        writer.WriteAttributeString("Traverse", "subtree")
        writer.WriteString("")
        writer.WriteEndElement()
        writer.WriteElementString("DesiredDetails", "rade-offline-mode")
        writer.WriteElementString("DesiredDetails", "permissions")
        writer.WriteElementString("ServerType", "all")
        writer.WriteElementString("ClientType", "ica30")
        writer.WriteElementString("ClientType", "rade")
        writer.WriteElementString("ClientType", "content")
        writer.WriteStartElement("Credentials")
        ' The Anon checkbox overrides both credential sources and sends an empty AnonymousUser
        ' element; otherwise the QuickLaunch flag decides between Form1 fields and the Target*
        ' fields.
        If Not Form1.Anon.Checked Then
            Select Case QuickLaunch
                Case False
                    writer.WriteElementString("UserName", Form1.Username.Text)
                    writer.WriteStartElement("Password")
                    ' The password is passed through CitrixQLDLL's Process before being written,
                    ' and the encoding attribute labels the form of that value for the receiver.
                    writer.WriteAttributeString("encoding", "ctx1")
                    Dim dll As New CitrixQLDLL.MainClass
                    writer.WriteString(dll.Process(Form1.Pwd.Text))
                    writer.WriteEndElement()
                    writer.WriteStartElement("Domain")
                    writer.WriteAttributeString("type", "NT")
                    writer.WriteString(Form1.Domain.Text)
                    writer.WriteEndElement()
                Case True
                    writer.WriteElementString("UserName", TargetUser)
                    writer.WriteStartElement("Password")
                    writer.WriteAttributeString("encoding", "ctx1")
                    Dim dll As New CitrixQLDLL.MainClass
                    writer.WriteString(dll.Process(TargetPwd))
                    writer.WriteEndElement()
                    writer.WriteStartElement("Domain")
                    writer.WriteAttributeString("type", "NT")
                    writer.WriteString(TargetDomain)
                    writer.WriteEndElement()
            End Select
        Else
            writer.WriteElementString("AnonymousUser", "")
        End If
        ' Closes Credentials; the three closes that follow end ClientAddress, RequestAppData and
        ' NFuseProtocol in that order, so adding elements means keeping this nesting balanced.
        writer.WriteEndElement()
        writer.WriteElementString("Clientname", My.Computer.Name)
        writer.WriteStartElement("ClientAddress")
        writer.WriteAttributeString("addresstype", "dot")
        ' Uses the first address the resolver returns for this machine's name, whatever its
        ' address family.
        writer.WriteString(Dns.GetHostEntry(My.Computer.Name).AddressList(0).ToString)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()
        ' The request is written to disk and reloaded so that doc.OuterXml, the exact text POSTed,
        ' matches what the writer produced.
        doc.Load(temp & "\test.xml")
        Dim url As String = ""
        Select Case QuickLaunch
            Case False
                If Form1.XMLPort.Text = "443" Then
                    url = "https://" & Form1.SrvList.Text & ":" & Form1.XMLPort.Text & "/scripts/wpnbr.dll"
                Else
                    url = "http://" & Form1.SrvList.Text & ":" & Form1.XMLPort.Text & "/scripts/wpnbr.dll"
                End If
            Case True
                If (TargetSrv.Contains("443")) Then
                    url = "https://" & TargetSrv & "/scripts/wpnbr.dll"
                Else
                    url = "http://" & TargetSrv & "/scripts/wpnbr.dll"
                End If
        End Select
        Dim xmlRequest As WebRequest
        Try
            xmlRequest = WebRequest.Create(url)
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 ERROR: " & ex.Message & " trying to communicate with the target server")
            Return "Error##" & ex.Message
        End Try
        Dim xmlPostBuffer() As Byte
        xmlPostBuffer = Encoding.UTF8.GetBytes(doc.OuterXml)
        xmlRequest.ContentType = "text/xml"

        ' ContentLength must be the UTF-8 byte count, not the character count, or the server will
        ' read a truncated or overlong body.
        xmlRequest.ContentLength = xmlPostBuffer.Length
        xmlRequest.Method = "POST"

        Dim xmlRequestStream As System.IO.Stream
        Try
            xmlRequestStream = xmlRequest.GetRequestStream
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 ERROR : " & ex.Message & " when trying to receive data ")
            Return "Error##" & ex.Message
        End Try
        xmlRequestStream.Write(xmlPostBuffer, 0, xmlPostBuffer.Length)
        xmlRequestStream.Close()
        Dim xmlReply As WebResponse
        Try
            xmlReply = xmlRequest.GetResponse()
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 ERROR : " & ex.Message & " when trying to get response from XML")
            Return "Error##" & ex.Message
        End Try
        Dim responseStream As Stream = xmlReply.GetResponseStream()
        Dim responseStreamReader As New StreamReader(responseStream)
        Dim str As StreamWriter
        If (File.Exists(temp & "\response.xml")) Then
            File.Delete(temp & "\response.xml")
        End If
        str = File.CreateText(temp & "\response.xml")
        Dim xmlResponse As String = responseStreamReader.ReadToEnd()
        xmlReply.Close()
        ' Rewrites the DTD reference in the reply to the same identifier used in requests;
        ' together with a Nothing XmlResolver when loading, the document parses without fetching
        ' that DTD.
        xmlResponse = xmlResponse.Replace("NFuse.dtd", "CQLDTD.DLL")
        str.WriteLine(xmlResponse)
        str.Close()
        Dim responseFile As StreamReader = File.OpenText(temp & "\response.xml")
        Dim buffer As String = responseFile.ReadToEnd
        ' Scans the reply text line by line for an ErrorId before parsing it as XML; only CRLF is
        ' treated as a line break, but Contains still finds the tag if the whole reply is one
        ' line.
        For Each line As String In Split(buffer, vbCrLf)
            If line.Contains("<ErrorId>") Then
                ' Worked case: for "<ErrorId>x</ErrorId>" the start index is 0 and the end index
                ' 10, so the substring begins at 9 with length 10, giving "x</ErrorId"; the
                ' Replace then strips the tail and leaves "x".
                Dim tmp As String = line.Substring(line.IndexOf("<ErrorId>") + 9, (line.IndexOf("</ErrorId>") - line.IndexOf("<ErrorId>"))).Replace("</ErrorId", "")
                DebugNote("GetListPubAppsXD7 XML ERROR : " & tmp)
                responseFile.Close()
                Try
                    File.Delete(temp & "\test.xml")
                    File.Delete(temp & "\response.xml")
                Catch ex As Exception
                    DebugNote("GetListPubAppsXD7 Error When trying To delete XML files")
                End Try
                bar.Visible = False
                source.Cursor = System.Windows.Forms.Cursors.Arrow
                Return "Error##" & tmp
            End If
        Next

        Dim doc2 As New XmlDocument
        ' Setting the resolver to Nothing stops the loader from trying to resolve the external DTD
        ' named in the DOCTYPE.
        doc2.XmlResolver = Nothing
        doc2.Load(temp & "\response.xml")
        Dim listPubapps As XmlNodeList
        listPubapps = doc2.GetElementsByTagName("AppData")
        For i As Integer = 0 To listPubapps.Count - 1
            ' Display text is built from the first two child nodes of each AppData: second child's
            ' text, then the first child's text in parentheses, e.g. "Calc (App1)". SaveICAFile
            ' later splits this text on "(" to recover both parts, so the format must stay in
            ' step.
            Dim tmp As String = listPubapps.Item(i).ChildNodes.Item(1).InnerText.Trim & " (" & listPubapps.Item(i).ChildNodes.Item(0).InnerText.Trim & ")"
            Form1.PubAppList.Items.Add(tmp)
            If listPubapps.Item(i).InnerXml.Contains("<ClientType>rdp</ClientType>") Then
                tmp = tmp & "###Desktop"
                pubapps.Add(tmp)
            End If
        Next

        responseFile.Close()
        Try
            File.Delete(temp & "\test.xml")
            File.Delete(temp & "\response.xml")
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 Error When trying To delete XML files")
        End Try
        bar.Visible = False
        source.Cursor = System.Windows.Forms.Cursors.Arrow
        DebugNote("Exit GetListPubAppsXD7() " & Form1.PubAppList.Items.Count)

        ' The count reported is the total number of items in Form1.PubAppList after the loop.
        Return "Success##" & Form1.PubAppList.Items.Count

    End Function
    ''' <summary>
    ''' Requests the server address for one published resource and returns "address##ticket" on
    ''' success or "Error-&lt;text&gt;" on failure; pubapp is passed ByRef but is not modified here.
    ''' </summary>
    Public Function GetXASrv(ByRef pubapp As String) As String
        DebugNote("Enter GetXASrv(" & pubapp & ") ")
        Dim doc As New XmlDocument
        Dim settings As New XmlWriterSettings
        settings.Indent = True
        settings.NewLineOnAttributes = False
        settings.OmitXmlDeclaration = True
        settings.Encoding = Encoding.UTF8
        Dim temp As String = Environ("temp")
        Try
            File.Delete(temp & "\test.xml")
            File.Delete(temp & "\response.xml")
        Catch ex As Exception
            DebugNote("GetXASrv Error When trying To delete XML files : " & ex.Message)
        End Try
        If File.Exists(temp & "\test.xml") Then
            File.Delete(temp & "\test.xml")
        End If
        Dim writer As XmlWriter = XmlWriter.Create(temp & "\test.xml", settings)
        writer.WriteStartDocument()
        writer.WriteRaw("<!DOCTYPE NFuseProtocol SYSTEM ""CQLDTD.DLL"">")
        writer.WriteStartElement("NFuseProtocol")
        writer.WriteAttributeString("version", "5.5")
        ' RequestAddress carries the resource name, client identity, credentials and session
        ' settings; the element order here is what the server receives.
        writer.WriteStartElement("RequestAddress")

        writer.WriteStartElement("Name")
        writer.WriteElementString("AppName", pubapp)
        writer.WriteEndElement()

        writer.WriteElementString("Clientname", My.Computer.Name)
        writer.WriteStartElement("ClientAddress")
        writer.WriteAttributeString("addresstype", "dot")
        writer.WriteString(Dns.GetHostEntry(My.Computer.Name).AddressList(0).ToString)
        writer.WriteEndElement()
        ' Empty ServerAddress element carrying only its addresstype attribute, describing the form
        ' of address wanted in the reply.
        writer.WriteStartElement("ServerAddress")
        writer.WriteAttributeString("addresstype", "dns-port")
        writer.WriteEndElement()
        writer.WriteElementString("Flags", "multi-addr")
        writer.WriteStartElement("Credentials")
        If Not Form1.Anon.Checked Then
            Select Case QuickLaunch
                Case False
                    writer.WriteElementString("UserName", Form1.Username.Text)
                    writer.WriteStartElement("Password")
                    writer.WriteAttributeString("encoding", "ctx1")
                    Dim dll As New CitrixQLDLL.MainClass
                    writer.WriteString(dll.Process(Form1.Pwd.Text))
                    writer.WriteEndElement()
                    writer.WriteStartElement("Domain")
                    writer.WriteAttributeString("type", "NT")
                    writer.WriteString(Form1.Domain.Text)
                    writer.WriteEndElement()
                Case True
                    writer.WriteElementString("UserName", TargetUser)
                    writer.WriteStartElement("Password")
                    writer.WriteAttributeString("encoding", "ctx1")
                    Dim dll As New CitrixQLDLL.MainClass
                    writer.WriteString(dll.Process(TargetPwd))
                    writer.WriteEndElement()
                    writer.WriteStartElement("Domain")
                    writer.WriteAttributeString("type", "NT")
                    writer.WriteString(TargetDomain)
                    writer.WriteEndElement()
            End Select
        Else
            writer.WriteElementString("AnonymousUser", "")
        End If
        writer.WriteEndElement()
        writer.WriteElementString("ClientType", "ica30")
        writer.WriteElementString("DeviceId", My.Computer.Name)
        writer.WriteStartElement("SessionSettings")
        writer.WriteElementString("ColorDepth", "24bpp")
        writer.WriteElementString("EncryptionLevel", "basic")
        ' The session-settings Domain and UserName follow the same QuickLaunch choice as the
        ' Credentials block, so both parts of the request name the same account.
        writer.WriteElementString("Domain", If(QuickLaunch, TargetDomain, Form1.Domain.Text))
        writer.WriteElementString("UserName", If(QuickLaunch, TargetUser, Form1.Username.Text))
        writer.WriteStartElement("FarmName")
        writer.WriteEndElement()
        writer.WriteElementString("SpecialFolderRedirection", "Off")
        writer.WriteElementString("VirtualCOMPortEmulation", "On")
        writer.WriteElementString("DisplaySize", "seamless")
        writer.WriteElementString("TWIDisableSessionSharing", "Off")
        writer.WriteElementString("EnableSessionSharing", "On")
        writer.WriteEndElement()

        writer.WriteEndElement()


        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()
        Dim str As StreamWriter
        doc.Load(temp & "\test.xml")
        Dim url As String = ""
        Select Case QuickLaunch
            Case False
                If Form1.XMLPort.Text = "443" Then
                    url = "https://" & Form1.SrvList.Text & ":" & Form1.XMLPort.Text & "/scripts/wpnbr.dll"
                Else
                    url = "http://" & Form1.SrvList.Text & ":" & Form1.XMLPort.Text & "/scripts/wpnbr.dll"
                End If
            Case True
                If (TargetSrv.Contains("443")) Then
                    url = "https://" & TargetSrv & "/scripts/wpnbr.dll"
                Else
                    url = "http://" & TargetSrv & "/scripts/wpnbr.dll"
                End If
        End Select
        Dim xmlRequest As WebRequest
        Try
            xmlRequest = WebRequest.Create(url)
        Catch ex As Exception
            DebugNote("GetXASrv ERROR: " & ex.Message & " trying to communicate with the target server")
            Return "Error-" & ex.Message & " trying to communicate with the target server"
        End Try
        Dim xmlPostBuffer() As Byte
        xmlPostBuffer = Encoding.UTF8.GetBytes(doc.OuterXml)
        xmlRequest.ContentType = "text/xml"

        xmlRequest.ContentLength = xmlPostBuffer.Length
        xmlRequest.Method = "POST"

        Dim xmlRequestStream As System.IO.Stream
        Try
            xmlRequestStream = xmlRequest.GetRequestStream
        Catch ex As Exception
            DebugNote("GetXASrv ERROR : " & ex.Message & " when trying to receive data")
            Return "Error-" & ex.Message & " trying to receive data"
        End Try
        xmlRequestStream.Write(xmlPostBuffer, 0, xmlPostBuffer.Length)
        xmlRequestStream.Close()
        Dim xmlReply As WebResponse
        Try
            xmlReply = xmlRequest.GetResponse()
        Catch ex As Exception
            DebugNote("GetXASrv ERROR : " & ex.Message & " when trying to get response from XML")
            Return "Error-" & ex.Message & " trying to get response from XML"
        End Try
        Dim responseStream As Stream = xmlReply.GetResponseStream()
        Dim responseStreamReader As New StreamReader(responseStream)
        If (File.Exists(temp & "\response.xml")) Then
            File.Delete(temp & "\response.xml")
        End If
        str = File.CreateText(temp & "\response.xml")
        Dim xmlResponse As String = responseStreamReader.ReadToEnd()
        xmlReply.Close()
        xmlResponse = xmlResponse.Replace("NFuse.dtd", "CQLDTD.DLL")
        str.WriteLine(xmlResponse)
        str.Close()
        Dim responseFile As StreamReader = File.OpenText(temp & "\response.xml")

        Dim doc2 As New XmlDocument
        doc2.XmlResolver = Nothing
        doc2.Load(temp & "\response.xml")
        Dim nodelist As XmlNodeList
        nodelist = doc2.GetElementsByTagName("ResponseAddress")
        Dim retour As String = ""
        For i As Integer = 0 To nodelist.Count - 1
            If nodelist.Item(i).ChildNodes.Item(0).Name.Contains("ErrorId") Then
                retour = "Error-" & nodelist.Item(i).ChildNodes.Item(0).InnerText.Trim
                Exit For
            End If
            For j As Integer = 0 To nodelist.Item(i).ChildNodes.Count - 1
                If nodelist(i).ChildNodes.Item(j).Name.Contains("ServerAddress") Then
                    retour = nodelist(i).ChildNodes.Item(j).InnerText.Trim
                End If
                If nodelist(i).ChildNodes.Item(j).Name = "Ticket" Then
                    retour = retour & "##" & nodelist(i).ChildNodes.Item(j).InnerText.Trim
                End If
            Next
        Next


        responseFile.Close()
        Try
            File.Delete(temp & "\test.xml")
            File.Delete(temp & "\response.xml")
        Catch ex As Exception
            DebugNote("GetListPubAppsXD7 Error When trying To delete XML files")
        End Try

        ' Only the part before "##" is logged, so the ticket does not appear in debug output.
        DebugNote("Exit GetXASrv: " & retour.Split(New String() {"##"}, StringSplitOptions.None)(0))
        Return retour
    End Function
    ''' <summary>
    ''' Writes a temporary ICA file, then runs the client at icalocation with that file as its
    ''' argument. Any returned text containing "error" in any case, such as "Error", "ERROR1" or
    ''' "Error-...", stops the launch before Shell is called.
    ''' </summary>
    Public Sub LaunchICASession()
        DebugNote("LaunchICASession enter")
        Form1.ProgressBar1.Maximum = 14
        Form1.ProgressBar1.Value = 2
        ' The connect button is disabled on entry and is not re-enabled anywhere in this routine.
        Form1.BtnConnect.Enabled = False
        Dim loc As String = SaveICAFile("")
        DebugNote("location  " & loc)
        Form1.ProgressBar1.Maximum = 14
        If loc.ToLower.Contains("error") Then
            If SilentMode = False Then MsgBox("Could not launch the connection :" & vbCrLf & loc.Replace("Error-", ""), MsgBoxStyle.Critical, "Citrix QuickLaunch")
            LogEvent("Could not launch the connection : " & loc.Replace("Error-", ""), "Error", 0)
            Exit Sub
        End If
        Form1.ProgressBar1.Value = 10
        DebugNote("calling " & icalocation)
        ' Both the executable path and the file path are wrapped in double quotes so paths
        ' containing spaces reach the client as single arguments.
        Shell("""" & icalocation & """ """ & loc & """", AppWinStyle.NormalFocus)
        Form1.ProgressBar1.Maximum = 14
        Form1.ProgressBar1.Value = 11
        DebugNote("LaunchICASession Exit")
    End Sub
    ''' <summary>
    ''' Returns the written file path, or an error string containing "Error" or "ERROR1". An empty
    ''' F2Save writes to a randomly named .ica file in %TEMP%; otherwise the given path is
    ''' overwritten. The file gets a [WFClient] section, an [ApplicationServers] entry, a section
    ''' named after the resource, and optional encryption and compression sections.
    ''' </summary>
    Public Function SaveICAFile(ByVal F2Save As String) As String
        Dim file As System.IO.StreamWriter
        DebugNote("SaveICAFIle enter")
        Form1.ProgressBar1.Value = 3
        Dim rand As New Random
        Dim loc As String
        If Not F2Save = "" Then
            loc = F2Save
        Else
            loc = Environ("temp") & "\CitrixQuickLaunch" & Path.GetFileNameWithoutExtension(Path.GetRandomFileName()) & ".ica"
        End If
        If Not QuickLaunch Then
            ' In manual mode a domain without a username is rejected before any file is created,
            ' so nothing is left on disk for this case.
            If (Not Form1.Domain.Text = "") And (Form1.Username.Text = "") Then
                MsgBox("Domain " & UCase(Form1.Domain.Text) & " has been entered but the username is empty." & vbCrLf & "You must fillout both fields", MsgBoxStyle.Critical, Nothing)
                LogEvent("Domain and username must be provided.", "Error", 0)
                SaveICAFile = "Error"
                Exit Function
            End If
        End If
        Try
            file = New System.IO.StreamWriter(loc, False)
            DebugNote("create file " & loc)
        Catch ex As Exception
            DebugNote("Error Could Not create " & loc & " " & ex.Message)
            SaveICAFile = "ERROR1"
            Exit Function
        End Try

        DebugNote("writing To file ")
        Form1.ProgressBar1.Value = 4

        file.WriteLine("[Encoding]")
        file.WriteLine("InputEncoding = ISO8859_1")
        file.WriteLine("[WFClient]")
        file.WriteLine("Version=2")
        file.WriteLine("RemoveICAFile=Yes")
        ' Cache settings are written only if the checkbox is both checked and enabled; a disabled
        ' but checked box writes nothing.
        If (Form1.BitmapCaching.Checked And Form1.BitmapCaching.Enabled) Then
            file.WriteLine("PersistentCacheEnabled=On")
            file.WriteLine("PersistentCachePath=" & Form1.BitmapLocationFolder.Text)
            If Form1.BitmapCacheSizeNew.Checked Then
                file.WriteLine("PersistentCacheSize=" & Form1.BitmapCacheSize.Value)
            End If
        End If
        If Form1.ProxyMode.Checked Then
            file.WriteLine("ProxyType=Auto")
        End If
        If Form1.EnablePreviewForMultiMonitor.Checked Then file.WriteLine("EnablePreviewForMultiMonitor=TRUE")
        If Form1.TopMostonFullScreen.Checked Then
            file.WriteLine("TopMostonFullScreen=Off")
        End If
        Try
            ' An exception here, such as an unassigned combo box in a non-empty slot, ends the
            ' loop for all remaining slots; it is only logged, so the file is still produced
            ' without those hotkeys.
            For i As Integer = 1 To 10
                If HKchar(i) <> "" Or HKShift(i) <> "" Then
                    DebugNote("Hotkey" & i & "Char=" & mShiftHK(i).Text)
                    DebugNote("Hotkey" & i & "Shift=" & mFuncHK(i).Text)
                    file.WriteLine("Hotkey" & i & "Shift=" & mShiftHK(i).Text)
                    file.WriteLine("Hotkey" & i & "Char=" & mFuncHK(i).Text)
                End If
            Next
        Catch ex As Exception
            DebugNote("Error Could Not extract hotkey information " & ex.Message)
        End Try


        ' Index 0 writes no KeyboardLayout line, so the client's own default applies; display text
        ' outside the listed cases also writes nothing.
        If Form1.KBLayout.SelectedIndex <> 0 Then
            Select Case Form1.KBLayout.Text
                Case "Server default"
                    file.WriteLine("KeyboardLayout=(Server Default)")
                Case "User Profile"
                    file.WriteLine("KeyboardLayout=(User Profile)")
                Case "French"
                    file.WriteLine("KeyboardLayout=French")
                Case "German"
                    file.WriteLine("KeyboardLayout=German")
                Case "Spanish"
                    file.WriteLine("KeyboardLayout=Spanish")
                Case "United States"
                    file.WriteLine("KeyboardLayout=us")
                Case "United Kingdom"
                    file.WriteLine("KeyboardLayout=British")
            End Select
        End If
        If (Form1.WinKey.Checked And Form1.WinKey.Enabled) Then
            Select Case Form1.WinKeyChoice.SelectedIndex
                Case 0
                    DebugNote("TransparentKey changed To " & Form1.WinKeyChoice.SelectedText)
                    file.WriteLine("TransparentKeyPassthrough=Local")
                    file.WriteLine("FullScreenOnly=1")
                Case 1
                    DebugNote("TransparentKey changed To " & Form1.WinKeyChoice.SelectedText)
                    file.WriteLine("TransparentKeyPassthrough=Remote")
                    file.WriteLine("FullScreenOnly=2")
            End Select
        End If
        ' ConnectionBar is written here in [WFClient] and again in the resource section further
        ' down, with the same value in both.
        If Form1.EnableDesktopViewer.Checked Then
            file.WriteLine("ConnectionBar=1")
        Else
            file.WriteLine("ConnectionBar=0")
        End If
        If Form1.PrintScreen.Checked Then file.WriteLine("AlwaysSendPrintScreen=On")
        If Form1.KeyboardForceLEDUpdate.Checked Then file.WriteLine("KeyboardForceLEDUpdate=On")
        If Not Form1.CPM.Checked Then file.WriteLine("CPMAllowed=Off")
        If Not Form1.CDM.Checked Then file.WriteLine("CDMAllowed=Off")

        If Form1.CPMProperties.Checked Then file.WriteLine("Win32FavorRetainedPrinterSettings=Off")
        If (Form1.CDM.Checked And Form1.CDMDisableDrives.Checked) Then file.WriteLine("DisableDrives=" & Chr(34) & Form1.CDMDriveList.Text & Chr(34))
        If Form1.DisableAudioQueuing.Checked Then file.WriteLine("DisableAudioQueuing=On")
        file.WriteLine()
        file.WriteLine("[ApplicationServers]")

        DebugNote("Launching pubapp from FMA controller")
        Dim pubapp As String = ""
        Dim icasection As String = ""
        Form1.ProgressBar1.Value = 5
        ' In QuickLaunch mode the list is fetched now and the target located by FindString, which
        ' picks the first item whose text begins with TargetPubApp, ignoring case. In manual mode
        ' the user's current selection in PubAppList is used as it stands.
        If QuickLaunch Then
            Dim retour As String = GetListPubAppsXD7(Form1, Form1.PubAppList, Form1.ProgressBar1)
            If retour.ToLower.Contains("error") Then
                If SilentMode = False Then MessageBox.Show(Form1, "Error: could not get the list of published resources:" & vbCrLf & retour.Substring(retour.IndexOf("##") + 2), "Citrix QuickLaunch")
                LogEvent("Error while getting list of published resources: " & retour.Substring(retour.IndexOf("##") + 2), "Error", 0)
                ' Application.Exit only asks the message loops to close; execution continues, so
                ' the file is still closed and the error string returned.
                Application.Exit()
                file.Close()
                Return "Error-" & retour.Substring(retour.IndexOf("##") + 2)
            Else
                Dim pubAppIndex As Integer = Form1.PubAppList.FindString(TargetPubApp)
                If pubAppIndex <> -1 Then
                    Form1.PubAppList.SelectedIndex = pubAppIndex
                    Form1.PubAppList.SelectedText = Form1.PubAppList.Items(pubAppIndex)
                Else
                    If SilentMode = False Then MessageBox.Show(Form1, TargetPubApp & " can't be found on " & TargetSrv, "Citrix QuickLaunch ERROR")
                    LogEvent("Error : Cannot find " & TargetPubApp & " on " & TargetSrv, "Error", 0)
                    Application.Exit()
                    file.Close()
                    Return "Error-Cannot find " & TargetPubApp & " on " & TargetSrv
                End If
            End If
        End If
        ' For "Calc (App1)" pubapp becomes "App1", everything after the first "(" with every ")"
        ' removed, and icasection becomes "Calc " including the trailing space. Text without "("
        ' makes IndexOf return -1, so pubapp is the whole text without ")" and the Substring for
        ' icasection throws.
        pubapp = Form1.PubAppList.Text.Substring(Form1.PubAppList.Text.IndexOf("(") + 1).Replace(")", "")
        icasection = Form1.PubAppList.Text.Substring(0, Form1.PubAppList.Text.IndexOf("("))
        file.WriteLine(icasection & "=")
        file.WriteLine()
        Form1.ProgressBar1.Value = 6
        file.WriteLine("[" & icasection & "]")
        Dim xa As String = GetXASrv(pubapp)
        ' A reply without "##", such as an address with no ticket or an empty result, is treated
        ' as a failure so that the Substring calls below always find the separator.
        If xa.ToLower.Contains("error") Or Not xa.Contains("##") Then
            DebugNote("SaveICAFile() : error while trying to get the resource " & xa)
            LogEvent("error while trying to query the target VDA " & xa, "Error", 0)
            file.Close()
            ' Strips any existing "Error-" and adds one back, so the caller sees a single prefix;
            ' an empty xa yields just "Error-".
            Return "Error-" & xa.Replace("Error-", "")
        End If
        file.WriteLine("Address=" & xa.Substring(0, xa.IndexOf("##")))
        file.WriteLine("InitialProgram=#" & pubapp)
        file.WriteLine("TRWD=0")
        Form1.ProgressBar1.Value = 7
        Dim dll As New CitrixQLDLL.MainClass
        If QuickLaunch Then
            ' The password goes through the same Process call as the XML requests, using the same
            ' QuickLaunch choice of source.
            file.WriteLine("ClearPassword=" & dll.Process(TargetPwd))
        Else
            file.WriteLine("ClearPassword=" & dll.Process(Form1.Pwd.Text))
        End If

        file.WriteLine("LogonTicketType=CTXS1")
        ' The ticket is everything after the first "##" in GetXASrv's result.
        file.WriteLine("LogonTicket=" & xa.Substring(xa.IndexOf("##") + 2))
        If Form1.EnableSR.Checked = True Then
            file.WriteLine("CGPAddress=*2598")
        End If
        If Not Form1.CAM.Checked Then
            file.WriteLine("ClientAudio=Off")
        Else
            file.WriteLine("ClientAudio=On")
            If (Form1.CAMLevel.Text <> "") Then file.WriteLine("AudioBandwidthLimit=" & Form1.CAMLevel.Text)

        End If
        If Form1.AllowHotkey.Checked Then file.WriteLine("AllowHotkey=1")

        Select Case Form1.DisplayColor.Text
            Case "4 bit" : file.WriteLine("DesiredColor=1")
            Case "8 bit" : file.WriteLine("DesiredColor=2")
            Case "16 bit" : file.WriteLine("DesiredColor=4")
            Case "24/32 bit" : file.WriteLine("DesiredColor=8")
            ' Any unlisted colour text falls back to the same value as "24/32 bit".
            Case Else
                file.WriteLine("DesiredColor=8")
        End Select
        Select Case Form1.DisplaySize.Text
            Case "1024x768" : file.WriteLine("DesiredHRes = 1024") : file.WriteLine("DesiredVRes = 768") : file.WriteLine("TWIMode = False")
            Case "1280x1024" : file.WriteLine("DesiredHRes = 1280") : file.WriteLine("DesiredVRes = 1024") : file.WriteLine("TWIMode = False")
            Case "1600x1200" : file.WriteLine("DesiredHRes = 1600") : file.WriteLine("DesiredVRes = 1200") : file.WriteLine("TWIMode = False")
            Case "800x600" : file.WriteLine("DesiredHRes = 800") : file.WriteLine("DesiredVRes = 600") : file.WriteLine("TWIMode = False")
            Case "640x480" : file.WriteLine("DesiredHRes = 640") : file.WriteLine("DesiredVRes = 480") : file.WriteLine("TWIMode = False")
            Case "Full Screen"
                file.WriteLine("DesiredHRes = 4294967295")
                file.WriteLine("DesiredVRes = 4294967295")
                file.WriteLine("DesiredWinType=7")
                file.WriteLine("TWIMode = False")
            Case "Screen Percent" : file.WriteLine("TWIMode = False") : file.WriteLine("ScreenPercent = " & Form1.ScreenP100.Text)
            Case "Seamless" : file.WriteLine("TWIMode = True")
            Case Else
                ' An unlisted size enables seamless mode only when the desktop viewer option is
                ' off; with it on, no TWIMode line is written.
                If Not Form1.EnableDesktopViewer.Checked Then file.WriteLine("TWIMode = True")
        End Select
        file.WriteLine("KeyboardTimer = " & Form1.KBTimer.Value)
        file.WriteLine("MouseTimer = " & Form1.MouseTimer.Value)
        If Form1.EnableDesktopViewer.Checked Then
            file.WriteLine("ConnectionBar=1")
        Else
            file.WriteLine("ConnectionBar=0")
        End If
        If QuickLaunch Then
            file.WriteLine("Username=" & TargetUser)
            file.WriteLine("Domain=" & TargetDomain)
        Else
            file.WriteLine("Username=" & Form1.Username.Text)
            file.WriteLine("Domain=" & Form1.Domain.Text)
        End If
        Form1.ProgressBar1.Value = 8
        file.WriteLine("TransportDriver=TCP/IP")
        file.WriteLine("WinStationDriver=ICA 3.0")
        file.WriteLine("BrowserProtocol=HTTPonTCP")
        If Form1.EDT.Checked Then
            file.WriteLine("HDXoverUDP=Preferred")
            file.WriteLine("UDPCGPPort = " & xa.Substring(0, xa.IndexOf("##") - 5) & ":2598")
            file.WriteLine("UDPICAPort = " & xa.Substring(0, xa.IndexOf("##")))
        End If
        If Form1.EDTOn.Checked Then
            file.WriteLine("HDXoverUDP=On")
            file.WriteLine("UDPCGPPort = " & xa.Substring(0, xa.IndexOf("##") - 5) & ":2598")
            file.WriteLine("UDPICAPort = " & xa.Substring(0, xa.IndexOf("##")))
        End If
        If Form1.EDTOff.Checked Then
            file.WriteLine("HDXoverUDP=Off")
        End If
        Form1.ProgressBar1.Value = 9
        If Form1.CompressICA.Checked = True Then file.WriteLine("Compress=On")

        ' The [Encrypt] or [EncRC5-128] header starts a new section, so every line written after
        ' it belongs to that section rather than to the resource section.
        If Form1.SecureICA.Text = "Basic" Then
            file.WriteLine("EncryptionLevelSession=Encrypt")
            file.WriteLine("[Encrypt]")
            file.WriteLine("DriverNameWin32=PDCRYPTN.DLL")
            file.WriteLine("DriverNameWin16=PDCRYPTW.DLL")
        End If
        If Form1.SecureICA.Text = "RC5 - 128 bit" Then
            file.WriteLine("EncryptionLevelSession=EncRC5-128")
            file.WriteLine("[EncRC5-128]")
            file.WriteLine("DriverNameWin32=PDC128N.DLL")
            file.WriteLine("DriverNameWin16=PDC128W.DLL")
        End If
        ' Compress=On above names the option in the resource section; this block adds the section
        ' holding its driver names, after any encryption section.
        If Form1.CompressICA.Checked Then
            file.WriteLine("[Compress]")
            file.WriteLine("DriverName=PDCOMP.DLL")
            file.WriteLine("DriverNameWin16=PDCOMPW.DLL")
            file.WriteLine("DriverNameWin32=PDCOMPN.DLL")
        End If

        file.Close()
        DebugNote("ICAfile created")
        DebugNote("SaveICAFile done " & loc)
        Return loc
    End Function

End Module
