Imports Microsoft.Win32

''' <summary>
''' Opens the main window the way the program starts: My.MyApplication creates Form1's default
''' instance, which is then shown so that its Load runs, with the stand-in client registered as
''' its install would. Also runs the program itself for the command line, and reads what the
''' stand-in client kept and what the program logged.
''' </summary>
Friend Class Program
    Inherits My.MyApplication

    Public Shared ReadOnly Client As String = IO.Path.GetFullPath("../../../../stubs/ica-client")
    Public Shared ReadOnly Port As String = Environment.GetEnvironmentVariable("XML_PORT")
    Public Shared ReadOnly Received As String = IO.Path.Combine(Environ("temp"), "received.ica")

    ''' <summary>Registers the stand-in client, with no settings saved unless they are kept.</summary>
    Public Shared Sub Install(Optional ByVal keepSettings As Boolean = False)
        Registry.ClassesRoot.CreateSubKey("WinFrameICA\shell\open\command").SetValue("", """" & Client & """ ""%1""")
        Registry.CurrentUser.CreateSubKey("Software\Citrix").Close()
        If Not keepSettings Then Registry.CurrentUser.DeleteSubKeyTree(HKCU, False)
        IO.File.Delete(Received)
    End Sub

    Public Shared Function Open(Optional ByVal keepSettings As Boolean = False) As Form1
        Install(keepSettings)
        Dim app As New Program()
        app.OnCreateMainForm()
        Dim form As Form1 = app.MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Runs the program with these arguments until it exits, and returns what it printed.</summary>
    Public Shared Function Launch(ByVal ParamArray args As String()) As String
        Install()
        Using process As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", "CitrixQuickLaunch.exe """ & String.Join(""" """, args) & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As Task(Of String) = process.StandardOutput.ReadToEndAsync()
            Assert.True(process.WaitForExit(60000))
            Threading.Thread.Sleep(1000)
            Return output.Result
        End Using
    End Function

    ''' <summary>All the entries the program logged so far, as one text.</summary>
    Public Shared Function EventLog() As String
        Dim folder As String = IO.Path.Combine(Environ("temp"), "eventlog/Application")
        If Not IO.Directory.Exists(folder) Then Return ""
        Return String.Join(vbLf, From f In IO.Directory.GetFiles(folder) Select IO.File.ReadAllText(f))
    End Function

    ''' <summary>Opens the window with alice's resources enumerated.</summary>
    Public Shared Function OpenEnumerated(Optional ByVal keepSettings As Boolean = False) As Form1
        Dim form As Form1 = Open(keepSettings)
        LogOn(form, "Alice-123")
        form.BtnEnum.PerformClick()
        Return form
    End Function

    ''' <summary>Fills in the General tab with alice's logon at the stand-in service.</summary>
    Public Shared Sub LogOn(ByVal form As Form1, ByVal password As String)
        form.SrvList.Text = "localhost"
        form.XMLPort.Text = Port
        form.Username.Text = "alice"
        form.Domain.Text = "LAB"
        form.Pwd.Text = password
    End Sub
End Class

''' <summary>
''' Closes each message box or other dialog that the program shows while it is in use, keeping a
''' message box's text, so that a test can run through a modal message or cancel a dialog.
''' </summary>
Friend Class Messages
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private WithEvents Timer As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
            If box.GetType.Name = "MessageBoxForm" Then Shown.Add(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
            box.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub
End Class
