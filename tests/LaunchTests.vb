Imports System.IO

''' <summary>
''' Enumerate, desktop detection, Connect and the command-line launch, against the XML service
''' stand-in, with the connection file read from the stand-in client's copy.
''' </summary>
Public Class LaunchTests

    ''' <summary>
    ''' Enumerate replaces the list each time: after alice's logon it holds two entries, and after
    ''' checking Anon only the resources marked anonymous come back, so Calculator is left alone.
    ''' </summary>
    <Fact>
    Public Sub EnumerateListsTheResourcesOfTheLogonOrOfAnonymousUsers()
        Dim form As Form1 = Program.OpenEnumerated()
        Try
            Assert.Equal({"Notepad (Notepad)", "Lab Desktop (Desktop)"}, form.PubAppList.Items.Cast(Of String))
            Assert.True(form.BtnConnect.Enabled)
            form.Anon.Checked = True
            form.BtnEnum.PerformClick()
            Assert.Equal({"Calculator (Calculator)"}, form.PubAppList.Items.Cast(Of String))
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Index 1 is the desktop. Selecting it turns on the Desktop Viewer option and shows a message.
    ''' Going back to Notepad and to the desktop again adds no second message, so Shown holds
    ''' exactly one text.
    ''' </summary>
    <Fact>
    Public Sub ChoosingADesktopEnablesTheDesktopViewerAndSaysSoOnce()
        Dim form As Form1 = Program.OpenEnumerated()
        Try
            ' Messages must exist before the selection changes, because the message box is modal
            ' and the setter returns only after the timer closes it.
            Using messages As New Messages()
                form.PubAppList.SelectedIndex = 0
                Assert.False(form.EnableDesktopViewer.Checked)
                form.PubAppList.SelectedIndex = 1
                Assert.True(form.EnableDesktopViewer.Checked)
                form.PubAppList.SelectedIndex = 0
                form.PubAppList.SelectedIndex = 1
                Assert.Equal({"Lab Desktop (Desktop) is detected as a desktop." & vbCrLf & "The Desktop Viewer feature has been enabled."}, messages.Shown)
            End Using
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectHandsTheResourcesConnectionFileToTheClient()
        Dim form As Form1 = Program.OpenEnumerated()
        Try
            form.PubAppList.SelectedIndex = 0
            form.BtnConnect.PerformClick()
            ' The service's ticket is a GUID written as 32 upper-case hex digits, so exactly one
            ' line of the received file must be a LogonTicket of that shape.
            Assert.Single(ReceivedNotepadForAlice(), Function(line) Text.RegularExpressions.Regex.IsMatch(line, "^LogonTicket=[0-9A-F]{32}$"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CommandLineLaunchesTheResourceWithoutAWindow()
        ' Launch quotes each argument for mono. /s: carries host and port, and /u: carries domain
        ' and user. The same connection file must reach the client as with Connect, even though
        ' /silent opens no window.
        Program.Launch("/s:localhost:" & Program.Port, "/a:Notepad", "/u:LAB\alice", "/p:Alice-123", "/silent")
        ReceivedNotepadForAlice()
    End Sub

    ''' <summary>The connection file that the stand-in client received, checked for alice's Notepad.</summary>
    Private Shared Function ReceivedNotepadForAlice() As String()
        ' Install deletes this file before every Open or Launch, so it exists only if the client
        ' was started during this test. Otherwise ReadAllLines throws and the test fails.
        Dim ica As String() = File.ReadAllLines(Program.Received)
        Assert.Contains("Address=localhost:1494", ica)
        Assert.Contains("InitialProgram=#Notepad", ica)
        Assert.Contains("Username=alice", ica)
        Assert.Contains("Domain=LAB", ica)
        Return ica
    End Function

    ''' <summary>
    ''' Each click gets one step further. No server marks SrvList red, and an empty password marks
    ''' Pwd red. A wrong password reaches the service, whose bad-credentials error is both shown and
    ''' written to the event log folder.
    ''' </summary>
    <Fact>
    Public Sub EnumerateRefusesAMissingServerOrPasswordAndShowsAndLogsARefusedLogon()
        Dim form As Form1 = Program.Open()
        Try
            Using messages As New Messages()
                form.BtnEnum.PerformClick()
                Assert.Equal(Drawing.Color.Red, form.SrvList.BackColor)
                Program.LogOn(form, "")
                form.BtnEnum.PerformClick()
                Assert.Equal(Drawing.Color.Red, form.Pwd.BackColor)
                Program.LogOn(form, "wrong")
                form.BtnEnum.PerformClick()
                Assert.Equal({"Please enter/select a target machine",
                              "Please provide credentials to enumerate resources",
                              "Error: could not get the list of published resources:" & vbCrLf & "bad-credentials"}, messages.Shown)
                Assert.Contains("Could not get the list of published resources : bad-credentials", Program.EventLog())
            End Using
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Connect's checks are run in order, with the button enabled by hand so the click reaches them
    ''' before any list exists. The cases are no selected resource, a domain with an empty username,
    ''' a refused logon, and an HTTP failure.
    ''' </summary>
    <Fact>
    Public Sub ConnectRefusesNoResourceADomainWithoutUserAndAServiceError()
        Dim form As Form1 = Program.Open()
        Try
            Using messages As New Messages()
                form.BtnConnect.Enabled = True
                form.BtnConnect.PerformClick()
                Program.LogOn(form, "Alice-123")
                form.BtnEnum.PerformClick()
                form.PubAppList.SelectedIndex = 0
                form.Username.Text = ""
                form.BtnConnect.PerformClick()
                form.Username.Text = "alice"
                form.Pwd.Text = "wrong"
                form.BtnConnect.PerformClick()
                ' A second listener on the next port answers its single request with 503. The
                ' program's request therefore fails, and that error text is shown with the
                ' program's own suffix.
                Using service As New Net.HttpListener()
                    service.Prefixes.Add("http://localhost:" & CInt(Program.Port) + 1 & "/")
                    service.Start()
                    service.BeginGetContext(Sub(request)
                                                Dim response As Net.HttpListenerResponse = service.EndGetContext(request).Response
                                                response.StatusCode = 503
                                                response.Close()
                                            End Sub, Nothing)
                    form.XMLPort.Text = CInt(Program.Port) + 1
                    form.BtnConnect.PerformClick()
                End Using
                ' Shown(2) is not checked. The refused logon is the fourth message and the 503
                ' failure is the last.
                Assert.Equal("Please select a target resource", messages.Shown(0))
                Assert.StartsWith("Domain LAB has been entered but the username is empty.", messages.Shown(1))
                Assert.Equal("Could not launch the connection :" & vbCrLf & "bad-credentials", messages.Shown(3))
                Assert.Equal("Could not launch the connection :" & vbCrLf & "The remote server returned an error: (503) Service Unavailable. trying to get response from XML", messages.Shown.Last)
                ' None of the attempts may start the client.
                Assert.False(File.Exists(Program.Received))
            End Using
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DebugPrintsTheNotesOnlyWithItsSwitch()
        ' The note for /a: without /s: carries the assembly version, and it appears in the printed
        ' output only when /debug is given.
        Dim note As String = "CQL " & GetType(Form1).Assembly.GetName.Version.ToString & " -- ERROR: PubApp specified without DDC name"
        Assert.Contains(note, Program.Launch("/debug", "/a:Notepad", "/silent"))
        Assert.DoesNotContain(note, Program.Launch("/a:Notepad", "/silent"))
    End Sub

    ''' <summary>
    ''' Each row's {0} becomes the service port, and rows without it stay as written. Every bad
    ''' argument set must end in its logged error, with no connection file written.
    ''' </summary>
    <Theory>
    <InlineData("/s:localhost /silent", "the /a: switch is mandatory when using /s: switch.")>
    <InlineData("/a:Notepad /silent", "the /s: switch is mandatory when using /a: switch.")>
    <InlineData("/s:localhost /a:Notepad /silent", "User credentials are required.")>
    <InlineData("/s:localhost:{0} /a:Paint /u:LAB\alice /p:Alice-123 /silent", "Error : Cannot find Paint on localhost:{0}")>
    <InlineData("/s:localhost:{0} /a:Notepad /u:alice /p:Alice-123 /silent", "Error while getting list of published resources: bad-credentials")>
    Public Sub CommandLineChecksLogTheirErrorAndLaunchNothing(ByVal args As String, ByVal logged As String)
        ' The printed output must show no ArgumentOutOfRangeException, and the expected error is
        ' looked for in the event log instead.
        Assert.DoesNotContain("ArgumentOutOfRangeException", Program.Launch(String.Format(args, Program.Port).Split(" "c)))
        Assert.Contains(String.Format(logged, Program.Port), Program.EventLog())
        Assert.False(File.Exists(Program.Received))
    End Sub
End Class
