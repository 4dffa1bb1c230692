''' <summary>
''' A form that collects settings for launching remote published resources, loads and saves them in
''' the current user's registry, and can launch a session straight from command-line switches.
''' Form1_Load parses the switches, stops on missing required ones, sizes the window, restores saved
''' values and the hotkey choices, then launches and exits when a quick launch was asked for.
''' Enumerating resources in BtnEnum_Click fills PubAppList, which BtnConnect_Click needs before it
''' will launch. Hotkey choices go through the mShiftHK/mFuncHK control arrays: DefaultHK sets known
''' default indices, and TabPage4_Leave records into HKShift/HKchar only the slots that differ from
''' those defaults. Form1_FormClosing writes everything back under the HKCU key.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Set once a selected resource is seen as a desktop, so the notice in
    ''' PubAppList_SelectedIndexChanged is shown once and the Desktop Viewer box is forced on.
    ''' </summary>
    Dim DesktopViewerForced As Boolean

    ''' <summary>
    ''' Splits on ';' and keeps an item only if its text does not already occur anywhere in the
    ''' output so far, so the first occurrence wins and order is kept. For example, "b;a;b" builds
    ''' "b;a;" and returns "b;a". The only caller here passes text that contains a ';'.
    ''' </summary>
    Public Function RemoveDuplicates(ByVal items As String) As String
        Dim result As New System.Text.StringBuilder()
        For Each item As String In Split(items, ";")
            If result.ToString().IndexOf(item) = -1 Then
                result.Append(item + ";")
            End If
        Next
        ' Each kept item is appended with a trailing ';', so cutting at the last ';' removes just
        ' that final separator.
        Return result.ToString().Substring(0, result.ToString().LastIndexOf(";"))
    End Function
   
    ''' <summary>
    ''' Saves the server list, user settings and tab choice to the registry, then deletes the temp
    ''' files. Each group has its own Try, so a failure in one group does not stop the others.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Reg2 As Microsoft.Win32.RegistryKey
        Dim userexist As Boolean = True

        DebugNote("CLOSING : saving default settings and serverlist")
        Try
            ' OpenSubKey with writable True returns Nothing when the key is absent, and the
            ' SetValue below then throws into the Catch, so the server list is simply not saved.
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU, True)

            '########## Server List ############
            Dim SrvList As String = ""
            ' The local string shadows the combo box of the same name, so Me.SrvList is needed to
            ' reach the control.
            For Each item As String In Me.SrvList.Items
                If SrvList = "" Then
                    SrvList = item
                Else
                    SrvList = SrvList + ";" + item
                End If
            Next
            For Each item As String In Me.SrvList.Items
                If SrvList = "" Then
                    SrvList = item
                ElseIf SrvList <> "" And Not (SrvList.ToLower.Contains(item.ToLower)) Then
                    SrvList = item + ";" + SrvList
                End If
            Next
            ' The text typed or selected in the box is put at the front when it is not already in
            ' the list, so a new server name is saved too.
            If SrvList = "" Then
                SrvList = Me.SrvList.Text
            ElseIf SrvList <> "" And Not (SrvList.ToLower.Contains(Me.SrvList.Text.ToLower)) Then
                SrvList = Me.SrvList.Text + ";" + SrvList
            End If
            ' With several entries, the current text is moved to the front and duplicates are
            ' removed. Example: items a and b with b selected give "a;b", then "b;a;b", and
            ' finally "b;a" is saved. Form1_Load selects the first saved entry, so the last used
            ' server comes back selected.
            Select Case SrvList.Contains(";")
                Case True
                    Select Case SrvList.Contains(";")
                        Case userexist
                            If SrvList.Substring(0, SrvList.IndexOf(";")).ToLower <> Me.SrvList.Text.ToLower Then
                                SrvList.Replace(Me.SrvList.SelectedText + ";", "")
                                SrvList = Me.SrvList.Text + ";" + SrvList
                            End If
                            Reg2.SetValue("server", RemoveDuplicates(SrvList))
                    End Select
                ' A single entry, or an empty string when the box had no items and no text, is
                ' saved as it is.
                Case Else
                    Reg2.SetValue("server", SrvList)
            End Select
        Catch ex As Exception
            DebugNote("Error : Could save server list " + ex.Message)
        End Try

        '############# Username/Domain ##########
        Try
            Dim Reg As Microsoft.Win32.RegistryKey
            Reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU, True)
            Reg.SetValue("username", Username.Text)
            Reg.SetValue("domain", Domain.Text)
            ' The combo choices are saved as integer indices and read back in Form1_Load with
            ' defaults, so the order of each combo's items must not change.
            Reg.SetValue("CAMLevel", CAMLevel.SelectedIndex)
            Reg.SetValue("SecureICA", SecureICA.SelectedIndex)
            Reg.SetValue("DisplaySize", DisplaySize.SelectedIndex)
            Reg.SetValue("DisplayColor", DisplayColor.SelectedIndex)
            Reg.SetValue("WinKeyChoice", WinKeyChoice.SelectedIndex)
            Reg.SetValue("KBLayout", KBLayout.SelectedIndex)
            Reg.SetValue("XML", XMLPort.Text)
            ' The tab index is saved as a string value because Form1_Load reads it with an
            ' empty-string default and tests for "".
            Reg.SetValue("tab", CStr(TabControl1.SelectedIndex), Microsoft.Win32.RegistryValueKind.String)
        Catch ex As Exception
            DebugNote("Error : Could save user & domain " + ex.Message)
        End Try


        'cleanup temp files
        Dim temp As String = Environ("temp")
        ' File.Delete does not throw for a missing file, so the Catch handles other errors only. A
        ' failure on one file skips the deletes after it.
        Try
            IO.File.Delete(temp + "\test.xml")
            IO.File.Delete(temp + "\response.xml")
            ' This file is the copy that Form1_Load places in temp.
            IO.File.Delete(temp + "\CQLDTD.DLL")
        Catch ex As Exception
            DebugNote("Error When trying To delete temp files")
        End Try
    End Sub
    
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Debug output is forced on just for the start marker, so it is always logged. It is then
        ' off unless /debug turns it on again.
        ForceDebug = True
        DebugNote("STARTING")
        ForceDebug = False
        Dim errNOParam As Boolean = False
        Dim Reg2, Reg3 As Microsoft.Win32.RegistryKey
        Dim dpiX, dpiY As Single
        Dim dpiw81 As Integer

        'commandline handling
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim param As String
            ' Each argument is tested with Contains, and Substring(3) drops the first three
            ' characters, which is the switch prefix only when the switch starts the argument.
            For Each param In My.Application.CommandLineArgs
                If param.Contains("/debug") Then
                    ForceDebug = True
                    Me.Text = Me.Text + " - DEBUG MODE"
                End If
                If param.Contains("/s:") Then
                    QuickLaunch = True
                    TargetSrv = param.Substring(3)
                    DebugNote("Target DDC : " + TargetSrv)
                End If
                ' Silent mode hides the form and suppresses every MsgBox below, leaving only the
                ' debug notes and LogEvent entries.
                If param.Contains("/silent") Then
                    SilentMode = True
                    Me.Visible = False
                End If
                If param.Contains("/a:") Then
                    QuickLaunch = True
                    TargetPubApp = param.Substring(3)
                    DebugNote("Target pubapp : " + TargetPubApp)
                End If
                If param.Contains("/u:") Then
                    QuickLaunch = True
                    TargetUser = param.Substring(3)
                    If TargetUser.Contains("\") Then TargetDomain = TargetUser.Substring(0, TargetUser.IndexOf("\"))
                    TargetUser = TargetUser.Substring(TargetUser.IndexOf("\") + 1)
                    DebugNote("Target user : " + TargetUser)
                    DebugNote("Target domain : " + TargetDomain)
                End If
                ' /debug and /silent alone do not set QuickLaunch, so only /s:, /a:, /u: or /p:
                ' can cause the automatic launch at the end of Load.
                If param.Contains("/p:") Then
                    QuickLaunch = True
                    TargetPwd = param.Substring(3)
                End If
            Next
        End If

        'copy CQLDTD locally
        Try
            DebugNote("Checking presence of " & Environ("temp") + "\CQLDTD.DLL")
            ' The copy is made only when the file is missing from temp. The source is a relative
            ' path, so it is resolved against the current working directory.
            If IO.File.Exists(Environ("temp") + "\CQLDTD.DLL") Then
                'all good, carry on
            Else
                IO.File.Copy("CQLDTD.DLL", Environ("temp") + "\CQLDTD.DLL", True)
            End If
        Catch ex As Exception
            DebugNote("Could not copy CQLDTD.DLL to temp: " & ex.Message)
        End Try

        'abort if missing param
        If TargetSrv <> "" And TargetPubApp = "" Then
            DebugNote("ERROR: DCC specified without appname")
            If SilentMode = False Then
                MsgBox("the /a: switch is mandatory when using /s: switch." & vbCrLf & "Please specify both when launching the tool", MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("the /a: switch is mandatory when using /s: switch." & vbCrLf & "Please specify both when launching the tool", "Error", 0)
            errNOParam = True
            ' Application.Exit does not return from this handler, so the rest of Load still runs.
            ' errNOParam is what keeps the final quick launch from running.
            Application.Exit()
        End If
        If TargetSrv = "" And TargetPubApp <> "" Then
            DebugNote("ERROR: PubApp specified without DDC name")
            If SilentMode = False Then
                MsgBox("the /s: switch is mandatory when using /a: switch." & vbCrLf & "Please specify both when launching the tool", MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("the /s: switch is mandatory when using /a: switch." & vbCrLf & "Please specify both when launching the tool", "Error", 0)
            errNOParam = True
            Application.Exit()
        End If
        If TargetSrv <> "" And (TargetUser = "" Or TargetPwd = "") Then
            DebugNote("ERROR: no credentials")
            If SilentMode = False Then
                MsgBox("User credentials are required." & vbCrLf & "Please specify both username and password when launching the tool" & vbCrLf & "Example:  /u:domain\username /p:password", MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("User credentials are required." & vbCrLf & "Please specify both username and password when launching the tool" & vbCrLf & "Example:  /u:domain\username /p:password", "Error", 0)
            errNOParam = True
            Application.Exit()
        End If

        Try
            ' If the Desktop key or the LogPixels value is missing, the exception or a Nothing
            ' value leaves dpiw81 at 0.
            Reg3 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\Desktop")
            dpiw81 = Reg3.GetValue("LogPixels")
        Catch ex As Exception
            DebugNote("Could not read LogPixels " + ex.Message())
        End Try

        Using g As Graphics = Me.CreateGraphics
            dpiX = g.DpiX
            dpiY = g.DpiY
        End Using

        DebugNote("Checking DPI level X:" & dpiX & " Y:" & dpiY & " dpiw81:" & dpiw81)
        ' This size is always replaced by the Select below, because each of its cases sets
        ' Me.Size.
        If dpiX < 100 Or dpiY < 100 Then
            Me.Size = New System.Drawing.Size(613, 435)
        Else
            DebugNote("Higher DPI detected ")
            Me.Size = New System.Drawing.Size(668, 500)
        End If
        ' The LogPixels value decides the final size: 96 or a missing value (0) gives the small
        ' layout, 120 gives the larger one, and exactly 100 falls to Case Else and also gives the
        ' small one.
        Select Case dpiw81
            Case Is < 100
                DebugNote("Small DPI Win8")
                Me.Size = New System.Drawing.Size(613, 435)
            Case Is > 100
                DebugNote("High DPI Win8")
                Me.Size = New System.Drawing.Size(668, 500)
            Case Else
                Me.Size = New System.Drawing.Size(613, 435)
        End Select

        Try
            Dim keyMissing As Boolean = True
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Citrix", True)
            ' The subkey's name is compared case-insensitively. A missing Software\Citrix key
            ' throws and takes the fatal exit path.
            For Each key As String In Reg2.GetSubKeyNames
                If key.ToLower = "citrixquicklaunch" Then
                    keyMissing = False
                End If
            Next
            ' The subkey is created only when absent. An existing one keeps its saved values.
            If keyMissing = True Then
                Reg2.CreateSubKey("CitrixQuickLaunch")
            End If
        Catch ex As Exception
            DebugNote("ERROR: Could not write to registry " + ex.Message)
            If SilentMode = False Then
                MsgBox("FATAL ERROR:" & vbCrLf & _
                        "Could not create the Citrix Quick Launch registry", MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("Could not create the Citrix Quick Launch registry", "Error", 0)
            errNOParam = True
            Application.Exit()
        End Try

        Try
            ' This key is opened without write access because Load only reads from it.
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            Dim srv As String = Reg2.GetValue("server", "")
            DebugNote("found servers " + srv)
            ' The saved value is the ';'-joined list written by Form1_FormClosing. An empty or
            ' missing value leaves the combo box empty.
            If srv <> "" Then
                For Each item In Split(srv, ";")
                    Me.SrvList.Items.Add(item)
                Next
            End If
            If Me.SrvList.Items.Count > 0 Then
                ' Selecting the first item runs SrvList_SelectedIndexChanged, which clears
                ' PubAppList.
                Me.SrvList.SelectedItem = Me.SrvList.Items.Item(0)
            End If
        Catch ex As Exception
            DebugNote("Could read CQL server list " + ex.Message)
        End Try

        Try
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            Dim tab As String = Reg2.GetValue("tab", "")
            If tab <> "" Then
                ' The string is converted to an integer implicitly. Non-numeric or out-of-range
                ' text throws, and the Catch leaves the tab unchanged.
                TabControl1.SelectedIndex = tab
            End If
        Catch ex As Exception
            DebugNote("Could read tabindex " + ex.Message)
        End Try

        Try
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            Dim xml As String = Reg2.GetValue("XML", "")
            If xml <> "" Then
                XMLPort.Text = xml
            End If
        Catch ex As Exception
            DebugNote("Could read XML " + ex.Message)
        End Try
        
        'try to find ICA client
        Try
            ' A missing class key leaves Reg2 as Nothing, so GetValue throws and the tool takes
            ' the fatal path below.
            Reg2 = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("WinFrameICA\shell\open\command")
            Dim val As String = Reg2.GetValue("")
            DebugNote("icalocation " & val)
            If val <> "" Then
                ' Keeps the command text without its first character and its last six. A value
                ' shorter than seven characters makes Substring throw, which also ends in the
                ' fatal path.
                icalocation = val.Substring(1, val.Length - 7)
                DebugNote("icalocation set to " + icalocation)
            End If
        Catch ex As Exception
            DebugNote("FATAL ERROR : COuld not locate ICA client " + ex.Message)
            If SilentMode = False Then
                MsgBox("FATAL ERROR: Could not locate ICA client !" & vbCrLf & "The tool will now exit.", MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("Could not locate the ICA Client !!", "Error", 0)
            errNOParam = True
            Application.Exit()
        End Try

        Try
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            ' A missing value gives empty text, so the environment fallbacks below apply. The
            ' domain tries DOMAINNAME first and then the computer name.
            Username.Text = Reg2.GetValue("username")
            Domain.Text = Reg2.GetValue("domain")
            If Username.Text = "" Then
                Username.Text = Environ("username")
            End If
            If Domain.Text = "" Then
                Domain.Text = Environ("domainname")
            End If
            If Domain.Text = "" Then
                Domain.Text = Environ("computername")
            End If
        Catch ex As Exception
            DebugNote("Could not retrieve regkeys for username & domainname : " + ex.Message)
        End Try

        'Hotkeys
        Try
            ' Index 10 holds the controls labelled 0, so the slots run 1 to 10 in keyboard order.
            mFuncHK(1) = FuncHK1
            mFuncHK(2) = FuncHK2
            mFuncHK(3) = FuncHK3
            mFuncHK(4) = FuncHK4
            mFuncHK(5) = FuncHK5
            mFuncHK(6) = FuncHK6
            mFuncHK(7) = FuncHK7
            mFuncHK(8) = FuncHK8
            mFuncHK(9) = FuncHK9
            mFuncHK(10) = FuncHK0
            mShiftHK(10) = ShiftHK0
            mShiftHK(1) = ShiftHK1
            mShiftHK(2) = ShiftHK2
            mShiftHK(3) = ShiftHK3
            mShiftHK(4) = ShiftHK4
            mShiftHK(5) = ShiftHK5
            mShiftHK(6) = ShiftHK6
            mShiftHK(7) = ShiftHK7
            mShiftHK(8) = ShiftHK8
            mShiftHK(9) = ShiftHK9
        Catch ex As Exception
            DebugNote("ERROR: Could not enumerate the HotKeys controls, ABORT")
            DefaultHK()
        End Try
        ' The defaults are set before the registry overrides below, so any slot without a saved
        ' value keeps its default.
        DefaultHK()

        Try
            DebugNote("Customize hotkeys from registry")
            For i = 1 To 10
                ' Values are named like "Hotkey3Shift" and "Hotkey3Char", and a missing value
                ' reads as "". A bad index throws, and the Catch then skips every slot after it.
                Dim val As String = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU).GetValue("Hotkey" & i & "Shift", "")
                If val <> "" Then
                    DebugNote("Control " & i & " found HKShift " & val)
                    mShiftHK(i).SelectedIndex = val
                    DebugNote("Forced Shift HotKey to " & mShiftHK(i).SelectedIndex)
                End If
                val = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU).GetValue("Hotkey" & i & "Char", "")
                If val <> "" Then
                    DebugNote("found HKChar " & val)
                    mFuncHK(i).SelectedIndex = val
                    DebugNote("Forced Function HotKey to " & mFuncHK(i).SelectedIndex)
                End If
            Next
        Catch ex As Exception
            DebugNote("Could not get custom HotKeys " + ex.Message)
        End Try

        'tab2
        Try
            Reg2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HKCU)
            ' The second argument is the index used when the value is missing. The first index
            ' that fails to convert or is out of range stops the rest of this block.
            CAMLevel.SelectedIndex = Reg2.GetValue("CAMLevel", 2)
            SecureICA.SelectedIndex = Reg2.GetValue("SecureICA", 0)
            DisplaySize.SelectedIndex = Reg2.GetValue("DisplaySize", 7)
            DisplayColor.SelectedIndex = Reg2.GetValue("DisplayColor", 3)
            WinKeyChoice.SelectedIndex = Reg2.GetValue("WinKeyChoice", 2)
            KBLayout.SelectedIndex = Reg2.GetValue("KBLayout", 0)
        Catch ex As Exception
            DebugNote("Could not retrieve regkeys for comboxes : " + ex.Message)
        End Try

        ' The quick launch runs only when a launch switch was given and no earlier check or fatal
        ' error set errNOParam. The form then exits without waiting for input.
        If QuickLaunch = True And errNOParam = False Then
            LaunchICASession()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Switches to the larger options layout. The DPI values are only logged and do not change the
    ''' size used.
    ''' </summary>
    Private Sub BtnOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dpiX, dpiY As Single
        Using g As Graphics = Me.CreateGraphics
            dpiX = g.DpiX
            dpiY = g.DpiY
        End Using

        DebugNote("DPI : " & dpiX & " " & dpiY)
        Me.AutoSize = True
        Me.Size = New System.Drawing.Size(613, 479)
        Me.BtnConnect.Location = New System.Drawing.Point(127, Me.BtnConnect.Location.Y)
        Me.SrvList.Location = New System.Drawing.Point(249, 15)
    End Sub

    Private Sub XMLPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XMLPort.TextChanged
        Me.XMLPort.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' A launch needs a selected published resource. Without one, the server box is turned red, and
    ''' SrvList_TextChanged or SrvList_SelectedIndexChanged clears that color.
    ''' </summary>
    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        If PubAppList.Text <> "" Then
            ProgressBar1.Maximum = 14
            ProgressBar1.Value = 1
            ProgressBar1.Visible = True

            LaunchICASession()

            ' The progress values (1 before, 13 after, out of 14) are set around the launch. The
            ' Sleep then blocks the UI thread for five seconds before the bar is hidden.
            ProgressBar1.Value = 13
            Threading.Thread.Sleep(5000)
            BtnConnect.Enabled = True
            ProgressBar1.Visible = False
        Else
            MsgBox("Please select a target resource", MsgBoxStyle.Exclamation, "Citrix QuickLaunch")
            SrvList.BackColor = Color.Red
        End If
    End Sub

    Private Sub BtnHKDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHKDefaults.Click
        DefaultHK()
    End Sub

    ''' <summary>
    ''' These index pairs are the defaults that TabPage4_Leave compares against, so any change here
    ''' must be made there too.
    ''' </summary>
    Private Sub DefaultHK()
        DebugNote("DefaultHK enter")
        mShiftHK(1).SelectedIndex = 2
        mFuncHK(1).SelectedIndex = 16
        mShiftHK(2).SelectedIndex = 2
        mFuncHK(2).SelectedIndex = 14
        mShiftHK(3).SelectedIndex = 2
        mFuncHK(3).SelectedIndex = 15
        mShiftHK(4).SelectedIndex = 1
        mFuncHK(4).SelectedIndex = 16
        mShiftHK(5).SelectedIndex = 1
        mFuncHK(5).SelectedIndex = 15
        mShiftHK(6).SelectedIndex = 0
        mFuncHK(6).SelectedIndex = 15
        mShiftHK(7).SelectedIndex = 0
        mFuncHK(7).SelectedIndex = 2
        mShiftHK(8).SelectedIndex = 0
        mFuncHK(8).SelectedIndex = 3
        mShiftHK(9).SelectedIndex = 1
        mFuncHK(9).SelectedIndex = 14
        mShiftHK(10).SelectedIndex = 1
        mFuncHK(10).SelectedIndex = 12

        'clear customized HotKeys
        For i = 1 To 10
            HKchar(i) = ""
            HKShift(i) = ""
        Next
        DebugNote("DefaultHK done")
    End Sub

    Private Sub BtnHKDisable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHKDisable.Click
        DebugNote("Disable all Hotkeys")
        ' Every slot gets shift index 3 and key index 17 in its controls, and these are also
        ' recorded as custom values, so they differ from the defaults.
        For i = 1 To 10
            mShiftHK(i).SelectedIndex = 3
            mFuncHK(i).SelectedIndex = 17
            HKchar(i) = 17
            HKShift(i) = 3
        Next
    End Sub

    Private Sub BtnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAbout.Click
        About.ShowDialog()
    End Sub
    
#Region "Update Management interface"
    ''' <summary>
    ''' These four handlers keep each scroll bar and its value control equal. Setting
    ''' ScrollBar.Value from code does not raise Scroll, so the pair does not loop, but both
    ''' controls must accept the same range or the assignment throws.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        KBTimer.Value = HScrollBar1.Value
    End Sub

    Private Sub HScrollBar2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        MouseTimer.Value = HScrollBar2.Value
    End Sub

    Private Sub KBTimer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KBTimer.ValueChanged
        HScrollBar1.Value = KBTimer.Value
    End Sub

    Private Sub MouseTimer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseTimer.ValueChanged
        HScrollBar2.Value = MouseTimer.Value
    End Sub
#End Region

    Private Sub BitmapLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapLocation.CheckedChanged
        ' The dialog starts in the client's cache folder under APPDATA when that folder exists.
        If BitmapLocation.Checked Then
            FolderBrowserDialog1.Description = "Bitmap Caching : Please select a folder"
            If IO.Directory.Exists(Environ("appdata") & "\ICAClient\Cache") Then
                FolderBrowserDialog1.SelectedPath = Environ("appdata") & "\ICAClient\Cache"
            End If
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                BitmapLocationFolder.Text = FolderBrowserDialog1.SelectedPath
            Else
                ' A cancelled dialog unchecks the box, which runs this handler again through the
                ' Else branch and clears the folder text.
                BitmapLocation.Checked = False
            End If
        Else
            BitmapLocationFolder.Text = ""
        End If
    End Sub
    Private Sub BitmapCacheSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapCacheSize.ValueChanged
        ' Changing the size ticks the "new size" box, which in turn keeps the size control
        ' enabled.
        BitmapCacheSizeNew.Checked = True
    End Sub
    Private Sub BitmapCacheSizeNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapCacheSizeNew.CheckedChanged
        If BitmapCacheSizeNew.Checked = True Then
            BitmapCacheSize.Enabled = True
        Else
            BitmapCacheSize.Enabled = False
        End If
    End Sub
    Private Sub CAM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAM.CheckedChanged
        If CAM.Checked = True Then
            CAMLevel.Enabled = True
        Else
            CAMLevel.Enabled = False
        End If
    End Sub

    Private Sub WinKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WinKey.CheckedChanged
        If WinKey.Checked = True Then
            WinKeyChoice.Enabled = True
        Else
            WinKeyChoice.Enabled = False
        End If
    End Sub

    Private Sub CDMDisableDrives_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDMDisableDrives.CheckedChanged
        If CDMDisableDrives.Checked = True Then
            CDMDriveList.Visible = True
        Else
            CDMDriveList.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turning CDM on or off always unchecks the drive-disable box. Turning it off also hides the
    ''' drive list, even when that box was already unchecked.
    ''' </summary>
    Private Sub CDM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDM.CheckedChanged
        If CDM.Checked = True Then
            CDMDisableDrives.Enabled = True
            CDMDisableDrives.Checked = False
        Else
            CDMDisableDrives.Enabled = False
            CDMDisableDrives.Checked = False
            CDMDriveList.Visible = False
        End If
    End Sub

    Private Sub SrvList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrvList.SelectedIndexChanged
        SrvList.BackColor = Color.Empty
        ' Resources listed for the previous server are dropped, so BtnEnum must be run again
        ' before BtnConnect can launch.
        PubAppList.Items.Clear()
    End Sub
    Private Sub SrvList_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrvList.TextChanged
        SrvList.BackColor = Color.Empty
    End Sub

    Private Sub Username_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Username.KeyDown
        If e.KeyCode = Keys.Enter Then
            Pwd.Focus()
        End If
    End Sub
   
    Private Sub DisplaySize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplaySize.SelectedIndexChanged
        ' The match is exact and case-sensitive against the combo's display text.
        If DisplaySize.Text = "Screen Percent" Then
            ScreenP100.Visible = True
        Else
            ScreenP100.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Records a slot's shift or key choice only when it differs from the index that DefaultHK
    ''' sets. Example: slot 4's shift default is 1, so choosing index 0 stores 0 in HKShift(4). A
    ''' slot later set back to its default keeps whatever was recorded before.
    ''' </summary>
    Private Sub TabPage4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Leave
        DebugNote("Check if hotkeys were modified")
        If mShiftHK(1).SelectedIndex <> 2 Then
            HKShift(1) = mShiftHK(1).SelectedIndex
        End If
        If mFuncHK(1).SelectedIndex <> 16 Then
            HKchar(1) = mFuncHK(1).SelectedIndex
        End If
        If mShiftHK(2).SelectedIndex <> 2 Then
            HKShift(2) = mShiftHK(2).SelectedIndex
        End If
        If mFuncHK(2).SelectedIndex <> 14 Then
            HKchar(2) = mFuncHK(2).SelectedIndex
        End If
        If mShiftHK(3).SelectedIndex <> 2 Then
            HKShift(3) = mShiftHK(3).SelectedIndex
        End If
        If mFuncHK(3).SelectedIndex <> 15 Then
            HKchar(3) = mFuncHK(3).SelectedIndex
        End If
        If mShiftHK(4).SelectedIndex <> 1 Then
            HKShift(4) = mShiftHK(4).SelectedIndex
        End If
        If mFuncHK(4).SelectedIndex <> 16 Then
            HKchar(4) = mFuncHK(4).SelectedIndex
        End If
        If mShiftHK(5).SelectedIndex <> 1 Then
            HKShift(5) = mShiftHK(5).SelectedIndex
        End If
        If mFuncHK(5).SelectedIndex <> 15 Then
            HKchar(5) = mFuncHK(5).SelectedIndex
        End If
        If mShiftHK(6).SelectedIndex <> 0 Then
            HKShift(6) = mShiftHK(6).SelectedIndex
        End If
        If mFuncHK(6).SelectedIndex <> 15 Then
            HKchar(6) = mFuncHK(6).SelectedIndex
        End If
        If mShiftHK(7).SelectedIndex <> 0 Then
            HKShift(7) = mShiftHK(7).SelectedIndex
        End If
        If mFuncHK(7).SelectedIndex <> 2 Then
            HKchar(7) = mFuncHK(7).SelectedIndex
        End If
        If mShiftHK(8).SelectedIndex <> 0 Then
            HKShift(8) = mShiftHK(8).SelectedIndex
        End If
        If mFuncHK(8).SelectedIndex <> 3 Then
            HKchar(8) = mFuncHK(8).SelectedIndex
        End If
        If mShiftHK(9).SelectedIndex <> 1 Then
            HKShift(9) = mShiftHK(9).SelectedIndex
        End If
        If mFuncHK(9).SelectedIndex <> 14 Then
            HKchar(9) = mFuncHK(9).SelectedIndex
        End If
        If mShiftHK(10).SelectedIndex <> 1 Then
            HKShift(10) = mShiftHK(10).SelectedIndex
        End If
        If mFuncHK(10).SelectedIndex <> 12 Then
            HKchar(10) = mFuncHK(10).SelectedIndex
        End If
    End Sub

    Private Sub PubAppList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles PubAppList.SelectedIndexChanged
        DebugNote("PubApp selected : " & PubAppList.Text)
        ' Each pubapps entry whose text contains the selected name (ignoring case) sets the viewer
        ' checkbox, so when several entries match, the last one decides. Entries containing the
        ' "###desktop" marker turn the viewer on.
        For Each item As String In pubapps
            If item.ToLower.Contains(PubAppList.Text.ToLower) Then
                If item.ToLower.Contains("###desktop") Then
                    DebugNote("Desktop detected, desktopviewer enabled")
                    ' The notice appears only for the first desktop selected while the form is
                    ' open, and never in silent mode.
                    If DesktopViewerForced = False And SilentMode = False Then
                        MsgBox(PubAppList.Text & " is detected as a desktop." & vbCrLf & _
                                "The Desktop Viewer feature has been enabled.", _
                                MsgBoxStyle.OkOnly, "Citrix QuickLaunch")
                    End If
                    DesktopViewerForced = True
                    EnableDesktopViewer.Checked = True
                Else
                    EnableDesktopViewer.Checked = False
                End If
            End If
        Next
    End Sub

    Private Sub Pwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pwd.TextChanged
        Pwd.BackColor = Color.Empty
    End Sub

    Private Sub Anon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anon.CheckedChanged
        ' With anonymous access, the credential boxes are disabled, and BtnEnum_Click then skips
        ' its password check.
        If Anon.Checked = True Then
            Pwd.Enabled = False
            Domain.Enabled = False
            Username.Enabled = False
        Else
            Pwd.Enabled = True
            Domain.Enabled = True
            Username.Enabled = True
        End If
    End Sub

    Private Sub XMLPort_LostFocus(sender As System.Object, e As System.EventArgs) Handles XMLPort.LostFocus
        ' The reminder shows only when the text is exactly "443".
        If XMLPort.Text = "443" Then
            MsgBox("When using TLS, make sure the correct certificate" & vbCrLf & " is present on " & SrvList.Text, MsgBoxStyle.Information, "Citrix QuickLaunch")
        End If
    End Sub

    Private Sub BtnEnum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnum.Click
        Dim result As String = ""

        'validity check
        If SrvList.Text = "" Then
            MsgBox("Please enter/select a target machine", MsgBoxStyle.Exclamation, "Citrix QuickLaunch")
            SrvList.BackColor = Color.Red
            Exit Sub
        End If
        ' A password is required unless anonymous access is checked. A missing one turns the
        ' password box red until Pwd_TextChanged clears that color.
        If Pwd.Text = "" And Anon.Checked = False Then
            MsgBox("Please provide credentials to enumerate resources", MsgBoxStyle.Exclamation, "Citrix QuickLaunch")
            Pwd.BackColor = Color.Red
            Exit Sub
        End If

        PubAppList.Items.Clear()
        result = GetListPubAppsXD7(Me, PubAppList, ProgressBar1)

        ' Any result containing "error", in any case, counts as a failure, and the text after the
        ' first "##" is shown. For example, "Error##timeout" shows "timeout". Without "##",
        ' IndexOf gives -1, and the +2 starts the text at its second character.
        If result.ToLower.Contains("error") Then
            If Anon.Checked = True Then
                MsgBox("Error: could not get the list of published resources for anonymous users:" & vbCrLf & _
                        result.Substring(result.IndexOf("##") + 2), MsgBoxStyle.Critical, "Citrix QuickLaunch")
            Else
                MsgBox("Error: could not get the list of published resources:" & vbCrLf & _
                        result.Substring(result.IndexOf("##") + 2), MsgBoxStyle.Critical, "Citrix QuickLaunch")
            End If
            LogEvent("Could not get the list of published resources : " & result.Substring(result.IndexOf("##") + 2), "Error", 0)
            Me.Cursor = Cursors.Default
            PubAppList.Visible = False
            PubAppList.Items.Clear()
        Else
            ' Connect is enabled only when enumeration returned at least one resource.
            If PubAppList.Items.Count > 0 Then
                PubAppList.Visible = True
                BtnConnect.Enabled = True
            Else
                PubAppList.Visible = False
                BtnConnect.Enabled = False
            End If
        End If

        Me.Cursor = Cursors.Default
        ProgressBar1.Visible = False
    End Sub

End Class
