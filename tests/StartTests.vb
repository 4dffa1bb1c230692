''' <summary>
''' Checks the start-up path. Program.Open yields the project's default Form1, and Load puts the
''' registered client's path in icalocation. With settings cleared, the form shows four tabs, port
''' 80 and display size index 7. The About dialog is also opened, with Messages closing the modal
''' window so that the click returns.
''' </summary>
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

    <Fact>
    Public Sub AboutShowsTheProgramsTitleAndVersion()
        Dim form As Form1 = Program.Open()
        Try
            Using messages As New Messages()
                form.BtnAbout.PerformClick()
            End Using
            Assert.Equal("About Citrix QuickLaunch", My.MyProject.Forms.About.Text)
            Assert.Equal("Version " & GetType(Form1).Assembly.GetName.Version.ToString, My.MyProject.Forms.About.LabelVersion.Text)
        Finally
            form.Close()
        End Try
    End Sub
End Class
