Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Session options, hotkeys and saved settings, seen in the connection file that the stand-in
''' client keeps or in the next start.
''' </summary>
Public Class OptionsTests

    ''' <summary>Opens the window with alice's resources listed and Notepad chosen.</summary>
    Private Shared Function OpenWithNotepad(Optional ByVal keepSettings As Boolean = False) As Form1
        ' Index 0 is Notepad, the first resource in alice's list.
        Dim form As Form1 = Program.OpenEnumerated(keepSettings)
        form.PubAppList.SelectedIndex = 0
        Return form
    End Function

    ''' <summary>The connection file that SaveICAFile writes for the options now set.</summary>
    Private Shared Function Saved() As String()
        ' SaveICAFile writes the connection file for the form's current options and returns its
        ' path, so options can be checked without starting the client.
        Dim path As String = IO.Path.Combine(Environ("temp"), "options.ica")
        Assert.Equal(path, SaveICAFile(path))
        Return File.ReadAllLines(path)
    End Function

    <Fact>
    Public Sub SessionAndUserExperienceOptionsReachTheConnectionFile()
        Dim form As Form1 = OpenWithNotepad()
        Try
            ' A control reports Visible only while its tab page is shown, so the page is selected
            ' before the Visible checks on ScreenP100 and CDMDriveList.
            form.TabControl1.SelectedTab = form.TabPage2
            form.DisplaySize.SelectedItem = "Screen Percent"
            Assert.True(form.ScreenP100.Visible)
            form.ScreenP100.Text = "80"
            form.DisplayColor.SelectedItem = "16 bit"
            form.SecureICA.SelectedItem = "RC5 - 128 bit"
            form.CompressICA.Checked = False
            form.EnableSR.Checked = False
            form.EnableDesktopViewer.Checked = True
            form.WinKey.Checked = True
            form.WinKeyChoice.SelectedItem = "Remote Desktop"
            form.KBLayout.SelectedItem = "Server default"
            form.ProxyMode.Checked = False
            form.CDMDisableDrives.Checked = True
            Assert.True(form.CDMDriveList.Visible)
            form.CPM.Checked = False
            form.CPMProperties.Checked = True
            form.PrintScreen.Checked = True
            form.CAMLevel.SelectedItem = "High"
            ' Setting KBTimer moves HScrollBar1 to the same value.
            form.KBTimer.Value = 250
            Assert.Equal(250, form.HScrollBar1.Value)
            form.MouseTimer.Value = 100
            form.BitmapCaching.Checked = True
            form.BitmapCacheSize.Value = 4096
            form.EDTOn.Checked = True
            form.KeyboardForceLEDUpdate.Checked = True
            form.AllowHotkey.Checked = True
            form.DisableAudioQueuing.Checked = True
            form.EnablePreviewForMultiMonitor.Checked = True
            form.TopMostonFullScreen.Checked = True
            form.TabControl1.SelectedTab = form.TabPage1
            form.BtnConnect.PerformClick()
            Dim ica As String() = File.ReadAllLines(Program.Received)
            ' Except leaves each expected line that the file lacks, so a failure names just those.
            ' Lines compare exactly, including the spaces around =. For example, Screen Percent
            ' with 80 gives TWIMode = False and ScreenPercent = 80, and 16 bit gives
            ' DesiredColor=4.
            Assert.Equal(New String() {}, {"TWIMode = False", "ScreenPercent = 80", "DesiredColor=4", "EncryptionLevelSession=EncRC5-128",
                "ConnectionBar=1", "TransparentKeyPassthrough=Remote", "FullScreenOnly=2", "KeyboardLayout=(Server Default)",
                "DisableDrives=""A,B""", "CPMAllowed=Off", "Win32FavorRetainedPrinterSettings=Off", "AlwaysSendPrintScreen=On",
                "ClientAudio=On", "AudioBandwidthLimit=High", "KeyboardTimer = 250", "MouseTimer = 100",
                "PersistentCacheEnabled=On", "PersistentCacheSize=4096", "HDXoverUDP=On", "UDPCGPPort = localhost:2598",
                "UDPICAPort = localhost:1494", "KeyboardForceLEDUpdate=On", "AllowHotkey=1", "DisableAudioQueuing=On",
                "EnablePreviewForMultiMonitor=TRUE", "TopMostonFullScreen=Off"}.Except(ica))
            ' Intersect leaves any of these default lines that are still present. The unchecked
            ' CompressICA, EnableSR and ProxyMode options, together with EDTOn, must keep all four
            ' out.
            Assert.Equal(New String() {}, {"Compress=On", "CGPAddress=*2598", "ProxyType=Auto", "HDXoverUDP=Preferred"}.Intersect(ica))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CancellingTheBitmapFolderChooserUnchecksIt()
        ' Checking BitmapLocation opens a modal folder chooser, so the setter returns only after
        ' Messages closes it. A closed chooser counts as cancelled, which leaves the box unchecked
        ' and the folder empty.
        Dim form As Form1 = Program.Open()
        Try
            Using dialogs As New Messages()
                form.BitmapLocation.Checked = True
            End Using
            Assert.False(form.BitmapLocation.Checked)
            Assert.Equal("", form.BitmapLocationFolder.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HotkeysChangedDisabledOrResetGiveTheirLines()
        ' Install clears the settings first. Then one hotkey value is written, and the window
        ' opens with keepSettings so that the value survives. The stored 1 comes back as CTRL.
        Program.Install()
        Registry.CurrentUser.CreateSubKey(HKCU).SetValue("Hotkey2Shift", "1")
        Dim form As Form1 = OpenWithNotepad(True)
        Try
            Assert.Equal("CTRL", form.ShiftHK2.Text)
            form.TabControl1.SelectedTab = form.TabPage4
            form.ShiftHK1.SelectedItem = "ALT"
            form.TabControl1.SelectedTab = form.TabPage1
            Dim ica As String() = Saved()
            ' Only the hotkey lines are compared. Changing hotkey 1 to ALT writes it with F1, and
            ' the loaded hotkey 2 writes CTRL with F3.
            Assert.Equal({"Hotkey1Shift=ALT", "Hotkey1Char=F1", "Hotkey2Shift=CTRL", "Hotkey2Char=F3"}, ica.Where(Function(line) line.StartsWith("Hotkey")))
            form.TabControl1.SelectedTab = form.TabPage4
            ' Disable writes all ten hotkeys as (None), for both the shift and the key.
            form.BtnHKDisable.PerformClick()
            ica = Saved()
            For i As Integer = 1 To 10
                Assert.Contains("Hotkey" & i & "Shift=(None)", ica)
                Assert.Contains("Hotkey" & i & "Char=(None)", ica)
            Next
            ' Defaults returns the hotkeys to a state that writes no Hotkey line at all.
            form.BtnHKDefaults.PerformClick()
            Assert.DoesNotContain(Saved(), Function(line) line.StartsWith("Hotkey"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsSavedByClosingComeBackAtTheNextStart()
        ' With settings cleared, the defaults are tester and the computer name. Each Close saves,
        ' and the next Open with keepSettings reads the values back.
        Dim form As Form1 = Program.Open()
        Assert.Equal("tester", form.Username.Text)
        Assert.Equal(Environ("computername"), form.Domain.Text)
        form.SrvList.Text = "srv1"
        form.Close()
        form = Program.Open(True)
        form.SrvList.Text = "srv2"
        form.Username.Text = "alice"
        form.Domain.Text = "LAB"
        form.XMLPort.Text = "8080"
        form.TabControl1.SelectedIndex = 2
        form.DisplaySize.SelectedItem = "Full Screen"
        form.KBLayout.SelectedItem = "German"
        form.Close()
        form = Program.Open(True)
        Try
            ' The server list puts the most recently entered name first.
            Assert.Equal({"srv2", "srv1"}, form.SrvList.Items.Cast(Of String))
            Assert.Equal("srv2", form.SrvList.Text)
            Assert.Equal({"alice", "LAB", "8080", "Full Screen", "German"}, {form.Username.Text, form.Domain.Text, form.XMLPort.Text, form.DisplaySize.Text, form.KBLayout.Text})
            Assert.Equal(2, form.TabControl1.SelectedIndex)
            ' Selecting srv1 before the last Close makes it the first name in the saved server
            ' value, which gives srv1;srv2.
            form.SrvList.SelectedIndex = 1
        Finally
            form.Close()
        End Try
        Assert.Equal("srv1;srv2", Registry.CurrentUser.OpenSubKey(HKCU).GetValue("server"))
    End Sub

    <Fact>
    Public Sub RemoveDuplicatesKeepsTheFirstOfEachNameAndSkipsEmptyOnes()
        ' A Form1 that is never shown is enough here. In ;srv;b;;srv the empty names and the
        ' second srv are dropped, which gives srv;b.
        Dim form As New Form1()
        Assert.Equal("a;b", form.RemoveDuplicates("a;b;a"))
        Assert.Equal("srv;b", form.RemoveDuplicates(";srv;b;;srv"))
    End Sub

    <Fact>
    Public Sub EachDisplaySizeGivesItsLines()
        ' Each size is chosen in turn, and only three kinds of line are compared: the Desired
        ' lines other than DesiredColor, the TWIMode line and ScreenPercent. Screen Percent with
        ' no typed value gives 95.
        Dim form As Form1 = OpenWithNotepad()
        Try
            Dim expected As New Dictionary(Of String, String()) From {
                {"800x600", {"DesiredHRes = 800", "DesiredVRes = 600", "TWIMode = False"}},
                {"Full Screen", {"DesiredHRes = 4294967295", "DesiredVRes = 4294967295", "DesiredWinType=7", "TWIMode = False"}},
                {"Screen Percent", {"TWIMode = False", "ScreenPercent = 95"}},
                {"Seamless", {"TWIMode = True"}}}
            For Each size As String In expected.Keys
                form.DisplaySize.SelectedItem = size
                Assert.Equal(expected(size), Saved().Where(Function(line) line.StartsWith("Desired") AndAlso Not line.StartsWith("DesiredColor") OrElse line.Contains("TWIMode") OrElse line.StartsWith("ScreenPercent")))
            Next
            ' No size at all writes TWIMode = True, as Seamless does. With the Desktop Viewer on,
            ' no TWIMode line is written.
            form.DisplaySize.SelectedIndex = -1
            Assert.Contains("TWIMode = True", Saved())
            form.EnableDesktopViewer.Checked = True
            Assert.DoesNotContain(Saved(), Function(line) line.Contains("TWIMode"))
        Finally
            form.Close()
        End Try
    End Sub
End Class
