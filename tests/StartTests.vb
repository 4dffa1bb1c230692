Imports Microsoft.Win32

''' <summary>
''' Opens the main window the way the program starts: My.MyApplication creates Form1's default
''' instance, which is then shown so that its Load runs, with the stand-in client registered as
''' its install would.
''' </summary>
Friend Class Program
    Inherits My.MyApplication

    Public Shared ReadOnly Client As String = IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, "../../../../stubs/ica-client"))

    Public Shared Function Open() As Form1
        Registry.ClassesRoot.CreateSubKey("WinFrameICA\shell\open\command").SetValue("", """" & Client & """ ""%1""")
        Registry.CurrentUser.CreateSubKey("Software\Citrix").Close()
        Dim app As New Program()
        app.OnCreateMainForm()
        Dim form As Form1 = app.MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Class

Public Class StartTests

    <Fact>
    Public Sub LoadRunsToTheEndWithTheClientRegistered()
        Dim form As Form1 = Program.Open()
        Try
            Assert.Same(My.MyProject.Forms.Form1, form)
            Assert.Equal(Program.Client, icalocation)
            Assert.Equal({"General", "Session Options", "User Experience", "Hotkeys"}, From page As TabPage In form.TabControl1.TabPages Select page.Text)
            Assert.Equal("80", form.XMLPort.Text)
            Assert.Equal(7, form.DisplaySize.SelectedIndex)
        Finally
            form.Close()
        End Try
    End Sub
End Class
