<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnAbout = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnConnect = New System.Windows.Forms.Button()
        Me.BtnEnum = New System.Windows.Forms.Button()
        Me.KeyboardForceLEDUpdate = New System.Windows.Forms.CheckBox()
        Me.AllowHotkey = New System.Windows.Forms.CheckBox()
        Me.DisableAudioQueuing = New System.Windows.Forms.CheckBox()
        Me.EnablePreviewForMultiMonitor = New System.Windows.Forms.CheckBox()
        Me.TopMostonFullScreen = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PubAppList = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Anon = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Domain = New System.Windows.Forms.TextBox()
        Me.Pwd = New System.Windows.Forms.MaskedTextBox()
        Me.Username = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CDMDriveList = New System.Windows.Forms.TextBox()
        Me.CPMProperties = New System.Windows.Forms.CheckBox()
        Me.CDMDisableDrives = New System.Windows.Forms.CheckBox()
        Me.CDMDynamic = New System.Windows.Forms.CheckBox()
        Me.CDMReadOnly = New System.Windows.Forms.CheckBox()
        Me.PrintScreen = New System.Windows.Forms.CheckBox()
        Me.CAMLevel = New System.Windows.Forms.ComboBox()
        Me.CAM = New System.Windows.Forms.CheckBox()
        Me.CPM = New System.Windows.Forms.CheckBox()
        Me.CDM = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.KBLayout = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ProxyMode = New System.Windows.Forms.CheckBox()
        Me.CompressICA = New System.Windows.Forms.CheckBox()
        Me.WinKeyChoice = New System.Windows.Forms.ComboBox()
        Me.WinKey = New System.Windows.Forms.CheckBox()
        Me.EnableSR = New System.Windows.Forms.CheckBox()
        Me.EnableDesktopViewer = New System.Windows.Forms.CheckBox()
        Me.ScreenP100 = New System.Windows.Forms.TextBox()
        Me.DisplayColor = New System.Windows.Forms.ComboBox()
        Me.DisplaySize = New System.Windows.Forms.ComboBox()
        Me.SecureICA = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BitmapLocationFolder = New System.Windows.Forms.Label()
        Me.BitmapCacheSizeNew = New System.Windows.Forms.CheckBox()
        Me.BitmapCacheSize = New System.Windows.Forms.NumericUpDown()
        Me.BitmapCacheFolder = New System.Windows.Forms.Label()
        Me.BitmapLocation = New System.Windows.Forms.CheckBox()
        Me.BitmapCaching = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.EDTOff = New System.Windows.Forms.RadioButton()
        Me.EDTOn = New System.Windows.Forms.RadioButton()
        Me.EDT = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MouseTimer = New System.Windows.Forms.NumericUpDown()
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.KBTimer = New System.Windows.Forms.NumericUpDown()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BtnHKDisable = New System.Windows.Forms.Button()
        Me.BtnHKDefaults = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FuncHK0 = New System.Windows.Forms.ComboBox()
        Me.FuncHK9 = New System.Windows.Forms.ComboBox()
        Me.FuncHK8 = New System.Windows.Forms.ComboBox()
        Me.FuncHK7 = New System.Windows.Forms.ComboBox()
        Me.FuncHK6 = New System.Windows.Forms.ComboBox()
        Me.FuncHK5 = New System.Windows.Forms.ComboBox()
        Me.FuncHK4 = New System.Windows.Forms.ComboBox()
        Me.FuncHK3 = New System.Windows.Forms.ComboBox()
        Me.FuncHK2 = New System.Windows.Forms.ComboBox()
        Me.FuncHK1 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK0 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK9 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK8 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK7 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK6 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK5 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK4 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK3 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK2 = New System.Windows.Forms.ComboBox()
        Me.ShiftHK1 = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustICAIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SrvList = New System.Windows.Forms.ComboBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.XMLPort = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.BitmapCacheSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.MouseTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KBTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAbout
        '
        Me.BtnAbout.BackColor = System.Drawing.Color.White
        Me.BtnAbout.ImageIndex = 4
        Me.BtnAbout.ImageList = Me.ImageList1
        Me.BtnAbout.Location = New System.Drawing.Point(535, 12)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(43, 40)
        Me.BtnAbout.TabIndex = 36
        Me.BtnAbout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnAbout, "About Citrix Quick Launch")
        Me.BtnAbout.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "000_Ica_fr6_combo.ico")
        Me.ImageList1.Images.SetKeyName(1, "000_ICAAppSetManager_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(2, "000_ICADetailedAppSet_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(3, "000_ICANotepad_combo_all.ico")
        Me.ImageList1.Images.SetKeyName(4, "000_info_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(5, "005_ACSII_AIEFolder_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(6, "005_AddFarmFolder_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(7, "005_AppMgmt_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(8, "005_CMCTask_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(9, "005_DLLfile_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(10, "005_Driver_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(11, "005_FarmMonitoring_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(12, "005_LoadMgmt_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(13, "005_LoadMonitor_combo_all.ico")
        Me.ImageList1.Images.SetKeyName(14, "005_PolicyMgmt_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(15, "005_ReplicateDriver_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(16, "005_SpeedScreenIndicator_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(17, "005_ImPublishedApp_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(18, "ICONGROUP_200.ico")
        Me.ImageList1.Images.SetKeyName(19, "005_AppSet_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(20, "005_InstallApp_Combo_all.ico")
        Me.ImageList1.Images.SetKeyName(21, "005_SessionConnect_combo_all.ico")
        '
        'BtnConnect
        '
        Me.BtnConnect.BackColor = System.Drawing.Color.White
        Me.BtnConnect.Enabled = False
        Me.BtnConnect.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConnect.ImageIndex = 21
        Me.BtnConnect.ImageList = Me.ImageList1
        Me.BtnConnect.Location = New System.Drawing.Point(383, 161)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(119, 53)
        Me.BtnConnect.TabIndex = 0
        Me.BtnConnect.Text = vbCr & "Connect"
        Me.BtnConnect.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnConnect, "Connect using current settings")
        Me.BtnConnect.UseVisualStyleBackColor = False
        '
        'BtnEnum
        '
        Me.BtnEnum.BackColor = System.Drawing.Color.White
        Me.BtnEnum.Image = Global.Citrix_Quick_Launch.My.Resources.Resources._000_Ica_fr5_combo
        Me.BtnEnum.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnEnum.Location = New System.Drawing.Point(383, 94)
        Me.BtnEnum.Name = "BtnEnum"
        Me.BtnEnum.Size = New System.Drawing.Size(119, 53)
        Me.BtnEnum.TabIndex = 40
        Me.BtnEnum.Text = "Enumerate resources"
        Me.BtnEnum.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnEnum, "Enumerate published resources using current credentials")
        Me.BtnEnum.UseVisualStyleBackColor = False
        '
        'KeyboardForceLEDUpdate
        '
        Me.KeyboardForceLEDUpdate.AutoSize = True
        Me.KeyboardForceLEDUpdate.Location = New System.Drawing.Point(9, 43)
        Me.KeyboardForceLEDUpdate.Name = "KeyboardForceLEDUpdate"
        Me.KeyboardForceLEDUpdate.Size = New System.Drawing.Size(166, 17)
        Me.KeyboardForceLEDUpdate.TabIndex = 4
        Me.KeyboardForceLEDUpdate.Text = "Force Keyboard LED Update "
        Me.ToolTip1.SetToolTip(Me.KeyboardForceLEDUpdate, "Addresses an issue that can cause the state of the Caps Lock, Num Lock, and/or S" & _
        "croll Lock keys to be out of sync in an ICA session.  See CTX138197")
        Me.KeyboardForceLEDUpdate.UseVisualStyleBackColor = True
        '
        'AllowHotkey
        '
        Me.AllowHotkey.AutoSize = True
        Me.AllowHotkey.Location = New System.Drawing.Point(184, 42)
        Me.AllowHotkey.Name = "AllowHotkey"
        Me.AllowHotkey.Size = New System.Drawing.Size(193, 17)
        Me.AllowHotkey.TabIndex = 5
        Me.AllowHotkey.Text = "Allow Hotkeys with Desktop Viewer"
        Me.ToolTip1.SetToolTip(Me.AllowHotkey, "See CTX133037")
        Me.AllowHotkey.UseVisualStyleBackColor = True
        '
        'DisableAudioQueuing
        '
        Me.DisableAudioQueuing.AutoSize = True
        Me.DisableAudioQueuing.Location = New System.Drawing.Point(385, 43)
        Me.DisableAudioQueuing.Name = "DisableAudioQueuing"
        Me.DisableAudioQueuing.Size = New System.Drawing.Size(134, 17)
        Me.DisableAudioQueuing.TabIndex = 6
        Me.DisableAudioQueuing.Text = "Disable Audio Queuing"
        Me.ToolTip1.SetToolTip(Me.DisableAudioQueuing, "With SpeedScreen Multimedia Acceleration enabled, the audio and video portions of " & _
        "multimedia content might not be synchronized properly. See CTX116550")
        Me.DisableAudioQueuing.UseVisualStyleBackColor = True
        '
        'EnablePreviewForMultiMonitor
        '
        Me.EnablePreviewForMultiMonitor.AutoSize = True
        Me.EnablePreviewForMultiMonitor.Location = New System.Drawing.Point(9, 64)
        Me.EnablePreviewForMultiMonitor.Name = "EnablePreviewForMultiMonitor"
        Me.EnablePreviewForMultiMonitor.Size = New System.Drawing.Size(177, 17)
        Me.EnablePreviewForMultiMonitor.TabIndex = 7
        Me.EnablePreviewForMultiMonitor.Text = "Enable preview for multimonitors"
        Me.ToolTip1.SetToolTip(Me.EnablePreviewForMultiMonitor, "When multiple monitors are configured, hovering the mouse over task bar icons in " & _
        "a seamless window shows the window icon instead of the window content.")
        Me.EnablePreviewForMultiMonitor.UseVisualStyleBackColor = True
        '
        'TopMostonFullScreen
        '
        Me.TopMostonFullScreen.AutoSize = True
        Me.TopMostonFullScreen.Location = New System.Drawing.Point(184, 64)
        Me.TopMostonFullScreen.Name = "TopMostonFullScreen"
        Me.TopMostonFullScreen.Size = New System.Drawing.Size(122, 17)
        Me.TopMostonFullScreen.TabIndex = 8
        Me.TopMostonFullScreen.Text = "Allow always on top "
        Me.ToolTip1.SetToolTip(Me.TopMostonFullScreen, "In full-screen mode, the Desktop Viewer does not honor client-side ""Always on top"" " & _
        "settings that some applications, such as media players, offer. ")
        Me.TopMostonFullScreen.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(3, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(592, 314)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnEnum)
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.BtnConnect)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ImageIndex = 7
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(584, 271)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(279, 231)
        Me.ProgressBar1.Maximum = 14
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(79, 15)
        Me.ProgressBar1.TabIndex = 39
        Me.ProgressBar1.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PubAppList)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(570, 61)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Published Resource"
        '
        'PubAppList
        '
        Me.PubAppList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.PubAppList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PubAppList.BackColor = System.Drawing.Color.White
        Me.PubAppList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PubAppList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PubAppList.FormattingEnabled = True
        Me.PubAppList.Items.AddRange(New Object() {"(none)", "notepad", "test published application", "test very long name for a published application on XenApp"})
        Me.PubAppList.Location = New System.Drawing.Point(6, 19)
        Me.PubAppList.Name = "PubAppList"
        Me.PubAppList.Size = New System.Drawing.Size(538, 21)
        Me.PubAppList.TabIndex = 4
        Me.PubAppList.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Anon)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Domain)
        Me.GroupBox1.Controls.Add(Me.Pwd)
        Me.GroupBox1.Controls.Add(Me.Username)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(269, 122)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Credentials "
        '
        'Anon
        '
        Me.Anon.AutoSize = True
        Me.Anon.Location = New System.Drawing.Point(90, 97)
        Me.Anon.Name = "Anon"
        Me.Anon.Size = New System.Drawing.Size(132, 17)
        Me.Anon.TabIndex = 10
        Me.Anon.Text = "Use Anonymous mode"
        Me.Anon.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Domain"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Username"
        '
        'Domain
        '
        Me.Domain.Location = New System.Drawing.Point(90, 71)
        Me.Domain.Name = "Domain"
        Me.Domain.Size = New System.Drawing.Size(160, 20)
        Me.Domain.TabIndex = 2
        '
        'Pwd
        '
        Me.Pwd.Location = New System.Drawing.Point(90, 45)
        Me.Pwd.Name = "Pwd"
        Me.Pwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Pwd.Size = New System.Drawing.Size(160, 20)
        Me.Pwd.TabIndex = 1
        '
        'Username
        '
        Me.Username.Location = New System.Drawing.Point(90, 19)
        Me.Username.Name = "Username"
        Me.Username.Size = New System.Drawing.Size(160, 20)
        Me.Username.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.ImageIndex = 10
        Me.TabPage2.Location = New System.Drawing.Point(4, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(584, 271)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Session Options"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CDMDriveList)
        Me.GroupBox8.Controls.Add(Me.CPMProperties)
        Me.GroupBox8.Controls.Add(Me.CDMDisableDrives)
        Me.GroupBox8.Controls.Add(Me.CDMDynamic)
        Me.GroupBox8.Controls.Add(Me.CDMReadOnly)
        Me.GroupBox8.Controls.Add(Me.PrintScreen)
        Me.GroupBox8.Controls.Add(Me.CAMLevel)
        Me.GroupBox8.Controls.Add(Me.CAM)
        Me.GroupBox8.Controls.Add(Me.CPM)
        Me.GroupBox8.Controls.Add(Me.CDM)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 163)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(565, 104)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Mappings "
        '
        'CDMDriveList
        '
        Me.CDMDriveList.Location = New System.Drawing.Point(425, 47)
        Me.CDMDriveList.Name = "CDMDriveList"
        Me.CDMDriveList.Size = New System.Drawing.Size(127, 20)
        Me.CDMDriveList.TabIndex = 6
        Me.CDMDriveList.Text = "A,B"
        Me.CDMDriveList.Visible = False
        '
        'CPMProperties
        '
        Me.CPMProperties.AutoSize = True
        Me.CPMProperties.Location = New System.Drawing.Point(356, 79)
        Me.CPMProperties.Name = "CPMProperties"
        Me.CPMProperties.Size = New System.Drawing.Size(203, 17)
        Me.CPMProperties.TabIndex = 9
        Me.CPMProperties.Text = "Disable retention of printers properties"
        Me.CPMProperties.UseVisualStyleBackColor = True
        '
        'CDMDisableDrives
        '
        Me.CDMDisableDrives.AutoSize = True
        Me.CDMDisableDrives.Location = New System.Drawing.Point(268, 49)
        Me.CDMDisableDrives.Name = "CDMDisableDrives"
        Me.CDMDisableDrives.Size = New System.Drawing.Size(159, 17)
        Me.CDMDisableDrives.TabIndex = 5
        Me.CDMDisableDrives.Text = "Disable specific client drives"
        Me.CDMDisableDrives.UseVisualStyleBackColor = True
        '
        'CDMDynamic
        '
        Me.CDMDynamic.AutoSize = True
        Me.CDMDynamic.Checked = True
        Me.CDMDynamic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CDMDynamic.Location = New System.Drawing.Point(356, 19)
        Me.CDMDynamic.Name = "CDMDynamic"
        Me.CDMDynamic.Size = New System.Drawing.Size(160, 17)
        Me.CDMDynamic.TabIndex = 2
        Me.CDMDynamic.Text = "Enable Dynamic Client Drive"
        Me.CDMDynamic.UseVisualStyleBackColor = True
        '
        'CDMReadOnly
        '
        Me.CDMReadOnly.AutoSize = True
        Me.CDMReadOnly.Location = New System.Drawing.Point(179, 19)
        Me.CDMReadOnly.Name = "CDMReadOnly"
        Me.CDMReadOnly.Size = New System.Drawing.Size(171, 17)
        Me.CDMReadOnly.TabIndex = 1
        Me.CDMReadOnly.Text = "Enable Read-Only client drives"
        Me.CDMReadOnly.UseVisualStyleBackColor = True
        '
        'PrintScreen
        '
        Me.PrintScreen.AutoSize = True
        Me.PrintScreen.Location = New System.Drawing.Point(13, 79)
        Me.PrintScreen.Name = "PrintScreen"
        Me.PrintScreen.Size = New System.Drawing.Size(177, 17)
        Me.PrintScreen.TabIndex = 7
        Me.PrintScreen.Text = "Send PrintScreen to the session"
        Me.PrintScreen.UseVisualStyleBackColor = True
        '
        'CAMLevel
        '
        Me.CAMLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CAMLevel.FormattingEnabled = True
        Me.CAMLevel.Items.AddRange(New Object() {"High", "Low", "Medium"})
        Me.CAMLevel.Location = New System.Drawing.Point(151, 45)
        Me.CAMLevel.Name = "CAMLevel"
        Me.CAMLevel.Size = New System.Drawing.Size(105, 21)
        Me.CAMLevel.Sorted = True
        Me.CAMLevel.TabIndex = 4
        '
        'CAM
        '
        Me.CAM.AutoSize = True
        Me.CAM.Checked = True
        Me.CAM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CAM.Location = New System.Drawing.Point(13, 47)
        Me.CAM.Name = "CAM"
        Me.CAM.Size = New System.Drawing.Size(131, 17)
        Me.CAM.TabIndex = 3
        Me.CAM.Text = "Enable audio mapping"
        Me.CAM.UseVisualStyleBackColor = True
        '
        'CPM
        '
        Me.CPM.AutoSize = True
        Me.CPM.Checked = True
        Me.CPM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CPM.Location = New System.Drawing.Point(197, 79)
        Me.CPM.Name = "CPM"
        Me.CPM.Size = New System.Drawing.Size(126, 17)
        Me.CPM.TabIndex = 8
        Me.CPM.Text = "Enable Client Printers"
        Me.CPM.UseVisualStyleBackColor = True
        '
        'CDM
        '
        Me.CDM.AutoSize = True
        Me.CDM.Checked = True
        Me.CDM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CDM.Location = New System.Drawing.Point(13, 19)
        Me.CDM.Name = "CDM"
        Me.CDM.Size = New System.Drawing.Size(160, 17)
        Me.CDM.TabIndex = 0
        Me.CDM.Text = "Enable Client Drive Mapping"
        Me.CDM.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.KBLayout)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.ProxyMode)
        Me.GroupBox6.Controls.Add(Me.CompressICA)
        Me.GroupBox6.Controls.Add(Me.WinKeyChoice)
        Me.GroupBox6.Controls.Add(Me.WinKey)
        Me.GroupBox6.Controls.Add(Me.EnableSR)
        Me.GroupBox6.Controls.Add(Me.EnableDesktopViewer)
        Me.GroupBox6.Controls.Add(Me.ScreenP100)
        Me.GroupBox6.Controls.Add(Me.DisplayColor)
        Me.GroupBox6.Controls.Add(Me.DisplaySize)
        Me.GroupBox6.Controls.Add(Me.SecureICA)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(566, 140)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Session Options "
        '
        'KBLayout
        '
        Me.KBLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KBLayout.FormattingEnabled = True
        Me.KBLayout.Items.AddRange(New Object() {"User Profile", "Server default", "French", "German", "Spanish", "United Kingdom", "United States"})
        Me.KBLayout.Location = New System.Drawing.Point(379, 52)
        Me.KBLayout.Name = "KBLayout"
        Me.KBLayout.Size = New System.Drawing.Size(174, 21)
        Me.KBLayout.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(283, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Keyboard Layout"
        '
        'ProxyMode
        '
        Me.ProxyMode.AutoSize = True
        Me.ProxyMode.Checked = True
        Me.ProxyMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ProxyMode.Location = New System.Drawing.Point(379, 83)
        Me.ProxyMode.Name = "ProxyMode"
        Me.ProxyMode.Size = New System.Drawing.Size(147, 17)
        Me.ProxyMode.TabIndex = 6
        Me.ProxyMode.Text = "Use Web Browser's proxy"
        Me.ProxyMode.UseVisualStyleBackColor = True
        '
        'CompressICA
        '
        Me.CompressICA.AutoSize = True
        Me.CompressICA.Checked = True
        Me.CompressICA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CompressICA.Location = New System.Drawing.Point(379, 108)
        Me.CompressICA.Name = "CompressICA"
        Me.CompressICA.Size = New System.Drawing.Size(122, 17)
        Me.CompressICA.TabIndex = 9
        Me.CompressICA.Text = "Enable Compression"
        Me.CompressICA.UseVisualStyleBackColor = True
        '
        'WinKeyChoice
        '
        Me.WinKeyChoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WinKeyChoice.Enabled = False
        Me.WinKeyChoice.FormattingEnabled = True
        Me.WinKeyChoice.Items.AddRange(New Object() {"Local Desktop", "Remote Desktop", "Remote Desktop (Full Screen)"})
        Me.WinKeyChoice.Location = New System.Drawing.Point(180, 104)
        Me.WinKeyChoice.Name = "WinKeyChoice"
        Me.WinKeyChoice.Size = New System.Drawing.Size(172, 21)
        Me.WinKeyChoice.Sorted = True
        Me.WinKeyChoice.TabIndex = 8
        '
        'WinKey
        '
        Me.WinKey.AutoSize = True
        Me.WinKey.Location = New System.Drawing.Point(19, 106)
        Me.WinKey.Name = "WinKey"
        Me.WinKey.Size = New System.Drawing.Size(156, 17)
        Me.WinKey.TabIndex = 7
        Me.WinKey.Text = "Windows Key combinations"
        Me.WinKey.UseVisualStyleBackColor = True
        '
        'EnableSR
        '
        Me.EnableSR.AutoSize = True
        Me.EnableSR.Checked = True
        Me.EnableSR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableSR.Location = New System.Drawing.Point(198, 83)
        Me.EnableSR.Name = "EnableSR"
        Me.EnableSR.Size = New System.Drawing.Size(146, 17)
        Me.EnableSR.TabIndex = 5
        Me.EnableSR.Text = "Enable Session Reliability"
        Me.EnableSR.UseVisualStyleBackColor = True
        '
        'EnableDesktopViewer
        '
        Me.EnableDesktopViewer.AutoSize = True
        Me.EnableDesktopViewer.Location = New System.Drawing.Point(20, 83)
        Me.EnableDesktopViewer.Name = "EnableDesktopViewer"
        Me.EnableDesktopViewer.Size = New System.Drawing.Size(137, 17)
        Me.EnableDesktopViewer.TabIndex = 4
        Me.EnableDesktopViewer.Text = "Enable Desktop Viewer"
        Me.EnableDesktopViewer.UseVisualStyleBackColor = True
        '
        'ScreenP100
        '
        Me.ScreenP100.Location = New System.Drawing.Point(231, 20)
        Me.ScreenP100.Name = "ScreenP100"
        Me.ScreenP100.Size = New System.Drawing.Size(23, 20)
        Me.ScreenP100.TabIndex = 1
        Me.ScreenP100.Text = "95"
        Me.ScreenP100.Visible = False
        '
        'DisplayColor
        '
        Me.DisplayColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayColor.FormattingEnabled = True
        Me.DisplayColor.Items.AddRange(New Object() {"4 bit", "8 bit", "16 bit", "24/32 bit"})
        Me.DisplayColor.Location = New System.Drawing.Point(379, 22)
        Me.DisplayColor.Name = "DisplayColor"
        Me.DisplayColor.Size = New System.Drawing.Size(108, 21)
        Me.DisplayColor.TabIndex = 2
        '
        'DisplaySize
        '
        Me.DisplaySize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplaySize.FormattingEnabled = True
        Me.DisplaySize.Items.AddRange(New Object() {"1024x768", "1280x1024", "1600x1200", "800x600", "640x480", "Full Screen", "Screen Percent", "Seamless"})
        Me.DisplaySize.Location = New System.Drawing.Point(114, 19)
        Me.DisplaySize.Name = "DisplaySize"
        Me.DisplaySize.Size = New System.Drawing.Size(108, 21)
        Me.DisplaySize.TabIndex = 0
        '
        'SecureICA
        '
        Me.SecureICA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.SecureICA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.SecureICA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SecureICA.FormattingEnabled = True
        Me.SecureICA.Items.AddRange(New Object() {"Basic", "RC5 - 128 bit", "RC5 - 56 bit", "RC5 - 40 bit", "RC5 - 128 bit logon only"})
        Me.SecureICA.Location = New System.Drawing.Point(113, 52)
        Me.SecureICA.Name = "SecureICA"
        Me.SecureICA.Size = New System.Drawing.Size(108, 21)
        Me.SecureICA.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(306, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Color Depth"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Display Type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Encryption Level"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.ImageIndex = 17
        Me.TabPage3.Location = New System.Drawing.Point(4, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(584, 271)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "User Experience"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BitmapLocationFolder)
        Me.GroupBox9.Controls.Add(Me.BitmapCacheSizeNew)
        Me.GroupBox9.Controls.Add(Me.BitmapCacheSize)
        Me.GroupBox9.Controls.Add(Me.BitmapCacheFolder)
        Me.GroupBox9.Controls.Add(Me.BitmapLocation)
        Me.GroupBox9.Controls.Add(Me.BitmapCaching)
        Me.GroupBox9.Location = New System.Drawing.Point(17, 106)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(535, 68)
        Me.GroupBox9.TabIndex = 12
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = " Bitmap Caching "
        '
        'BitmapLocationFolder
        '
        Me.BitmapLocationFolder.AutoSize = True
        Me.BitmapLocationFolder.Location = New System.Drawing.Point(226, 44)
        Me.BitmapLocationFolder.Name = "BitmapLocationFolder"
        Me.BitmapLocationFolder.Size = New System.Drawing.Size(19, 13)
        Me.BitmapLocationFolder.TabIndex = 6
        Me.BitmapLocationFolder.Text = "    "
        '
        'BitmapCacheSizeNew
        '
        Me.BitmapCacheSizeNew.AutoSize = True
        Me.BitmapCacheSizeNew.Location = New System.Drawing.Point(226, 20)
        Me.BitmapCacheSizeNew.Name = "BitmapCacheSizeNew"
        Me.BitmapCacheSizeNew.Size = New System.Drawing.Size(155, 17)
        Me.BitmapCacheSizeNew.TabIndex = 1
        Me.BitmapCacheSizeNew.Text = "Minimum cache bitmap size"
        Me.BitmapCacheSizeNew.UseVisualStyleBackColor = True
        '
        'BitmapCacheSize
        '
        Me.BitmapCacheSize.Enabled = False
        Me.BitmapCacheSize.Location = New System.Drawing.Point(385, 19)
        Me.BitmapCacheSize.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BitmapCacheSize.Name = "BitmapCacheSize"
        Me.BitmapCacheSize.Size = New System.Drawing.Size(63, 20)
        Me.BitmapCacheSize.TabIndex = 2
        Me.BitmapCacheSize.Value = New Decimal(New Integer() {8192, 0, 0, 0})
        '
        'BitmapCacheFolder
        '
        Me.BitmapCacheFolder.AutoSize = True
        Me.BitmapCacheFolder.Location = New System.Drawing.Point(223, 49)
        Me.BitmapCacheFolder.Name = "BitmapCacheFolder"
        Me.BitmapCacheFolder.Size = New System.Drawing.Size(0, 13)
        Me.BitmapCacheFolder.TabIndex = 3
        '
        'BitmapLocation
        '
        Me.BitmapLocation.AutoSize = True
        Me.BitmapLocation.Location = New System.Drawing.Point(17, 43)
        Me.BitmapLocation.Name = "BitmapLocation"
        Me.BitmapLocation.Size = New System.Drawing.Size(205, 17)
        Me.BitmapLocation.TabIndex = 3
        Me.BitmapLocation.Text = "Change default bitmap cache location"
        Me.BitmapLocation.UseVisualStyleBackColor = True
        '
        'BitmapCaching
        '
        Me.BitmapCaching.AutoSize = True
        Me.BitmapCaching.Location = New System.Drawing.Point(17, 21)
        Me.BitmapCaching.Name = "BitmapCaching"
        Me.BitmapCaching.Size = New System.Drawing.Size(136, 17)
        Me.BitmapCaching.TabIndex = 0
        Me.BitmapCaching.Text = "Enable Bitmap Caching"
        Me.BitmapCaching.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TopMostonFullScreen)
        Me.GroupBox7.Controls.Add(Me.EnablePreviewForMultiMonitor)
        Me.GroupBox7.Controls.Add(Me.DisableAudioQueuing)
        Me.GroupBox7.Controls.Add(Me.AllowHotkey)
        Me.GroupBox7.Controls.Add(Me.KeyboardForceLEDUpdate)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.EDTOff)
        Me.GroupBox7.Controls.Add(Me.EDTOn)
        Me.GroupBox7.Controls.Add(Me.EDT)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 178)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(535, 87)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Advanced "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(163, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "HDX Enlightened Data Transport"
        '
        'EDTOff
        '
        Me.EDTOff.AutoSize = True
        Me.EDTOff.Location = New System.Drawing.Point(338, 20)
        Me.EDTOff.Name = "EDTOff"
        Me.EDTOff.Size = New System.Drawing.Size(39, 17)
        Me.EDTOff.TabIndex = 2
        Me.EDTOff.Text = "Off"
        Me.EDTOff.UseVisualStyleBackColor = True
        '
        'EDTOn
        '
        Me.EDTOn.AutoSize = True
        Me.EDTOn.Location = New System.Drawing.Point(278, 20)
        Me.EDTOn.Name = "EDTOn"
        Me.EDTOn.Size = New System.Drawing.Size(39, 17)
        Me.EDTOn.TabIndex = 1
        Me.EDTOn.Text = "On"
        Me.EDTOn.UseVisualStyleBackColor = True
        '
        'EDT
        '
        Me.EDT.AutoSize = True
        Me.EDT.Checked = True
        Me.EDT.Location = New System.Drawing.Point(184, 20)
        Me.EDT.Name = "EDT"
        Me.EDT.Size = New System.Drawing.Size(68, 17)
        Me.EDT.TabIndex = 0
        Me.EDT.TabStop = True
        Me.EDT.Text = "Preferred"
        Me.EDT.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.MouseTimer)
        Me.GroupBox3.Controls.Add(Me.HScrollBar2)
        Me.GroupBox3.Controls.Add(Me.HScrollBar1)
        Me.GroupBox3.Controls.Add(Me.KBTimer)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(535, 83)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Timers "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Mouse Timer (ms)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Keyboard Timer (ms)"
        '
        'MouseTimer
        '
        Me.MouseTimer.Location = New System.Drawing.Point(453, 49)
        Me.MouseTimer.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.MouseTimer.Name = "MouseTimer"
        Me.MouseTimer.Size = New System.Drawing.Size(39, 20)
        Me.MouseTimer.TabIndex = 3
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Location = New System.Drawing.Point(154, 52)
        Me.HScrollBar2.Maximum = 1000
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(267, 17)
        Me.HScrollBar2.TabIndex = 2
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(154, 23)
        Me.HScrollBar1.Maximum = 1000
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(267, 17)
        Me.HScrollBar1.TabIndex = 0
        '
        'KBTimer
        '
        Me.KBTimer.Location = New System.Drawing.Point(453, 23)
        Me.KBTimer.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.KBTimer.Name = "KBTimer"
        Me.KBTimer.Size = New System.Drawing.Size(39, 20)
        Me.KBTimer.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.BtnHKDisable)
        Me.TabPage4.Controls.Add(Me.BtnHKDefaults)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.FuncHK0)
        Me.TabPage4.Controls.Add(Me.FuncHK9)
        Me.TabPage4.Controls.Add(Me.FuncHK8)
        Me.TabPage4.Controls.Add(Me.FuncHK7)
        Me.TabPage4.Controls.Add(Me.FuncHK6)
        Me.TabPage4.Controls.Add(Me.FuncHK5)
        Me.TabPage4.Controls.Add(Me.FuncHK4)
        Me.TabPage4.Controls.Add(Me.FuncHK3)
        Me.TabPage4.Controls.Add(Me.FuncHK2)
        Me.TabPage4.Controls.Add(Me.FuncHK1)
        Me.TabPage4.Controls.Add(Me.ShiftHK0)
        Me.TabPage4.Controls.Add(Me.ShiftHK9)
        Me.TabPage4.Controls.Add(Me.ShiftHK8)
        Me.TabPage4.Controls.Add(Me.ShiftHK7)
        Me.TabPage4.Controls.Add(Me.ShiftHK6)
        Me.TabPage4.Controls.Add(Me.ShiftHK5)
        Me.TabPage4.Controls.Add(Me.ShiftHK4)
        Me.TabPage4.Controls.Add(Me.ShiftHK3)
        Me.TabPage4.Controls.Add(Me.ShiftHK2)
        Me.TabPage4.Controls.Add(Me.ShiftHK1)
        Me.TabPage4.ImageIndex = 18
        Me.TabPage4.Location = New System.Drawing.Point(4, 39)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(584, 271)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hotkeys"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'BtnHKDisable
        '
        Me.BtnHKDisable.Location = New System.Drawing.Point(336, 224)
        Me.BtnHKDisable.Name = "BtnHKDisable"
        Me.BtnHKDisable.Size = New System.Drawing.Size(134, 31)
        Me.BtnHKDisable.TabIndex = 21
        Me.BtnHKDisable.Text = "Disable HotKeys"
        Me.BtnHKDisable.UseVisualStyleBackColor = True
        '
        'BtnHKDefaults
        '
        Me.BtnHKDefaults.Location = New System.Drawing.Point(143, 224)
        Me.BtnHKDefaults.Name = "BtnHKDefaults"
        Me.BtnHKDefaults.Size = New System.Drawing.Size(134, 31)
        Me.BtnHKDefaults.TabIndex = 20
        Me.BtnHKDefaults.Text = "Set HotKeys to default"
        Me.BtnHKDefaults.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Toggle Latency Reduction"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(307, 139)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "CTRL-SHIFT-ESC"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(307, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "ALT-BACKTAB"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(307, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "ALT-TAB"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(307, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "ALT-ESC"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(307, 175)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "CTRL-ESC"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "CTRL-ALT-DEL"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Toggle Title Bar"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Close Remote Application"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Task List"
        '
        'FuncHK0
        '
        Me.FuncHK0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK0.FormattingEnabled = True
        Me.FuncHK0.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK0.Location = New System.Drawing.Point(244, 172)
        Me.FuncHK0.Name = "FuncHK0"
        Me.FuncHK0.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK0.TabIndex = 9
        '
        'FuncHK9
        '
        Me.FuncHK9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK9.FormattingEnabled = True
        Me.FuncHK9.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK9.Location = New System.Drawing.Point(495, 136)
        Me.FuncHK9.Name = "FuncHK9"
        Me.FuncHK9.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK9.TabIndex = 17
        '
        'FuncHK8
        '
        Me.FuncHK8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK8.FormattingEnabled = True
        Me.FuncHK8.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK8.Location = New System.Drawing.Point(495, 102)
        Me.FuncHK8.Name = "FuncHK8"
        Me.FuncHK8.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK8.TabIndex = 15
        '
        'FuncHK7
        '
        Me.FuncHK7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK7.FormattingEnabled = True
        Me.FuncHK7.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK7.Location = New System.Drawing.Point(495, 68)
        Me.FuncHK7.Name = "FuncHK7"
        Me.FuncHK7.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK7.TabIndex = 13
        '
        'FuncHK6
        '
        Me.FuncHK6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK6.FormattingEnabled = True
        Me.FuncHK6.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK6.Location = New System.Drawing.Point(495, 34)
        Me.FuncHK6.Name = "FuncHK6"
        Me.FuncHK6.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK6.TabIndex = 11
        '
        'FuncHK5
        '
        Me.FuncHK5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK5.FormattingEnabled = True
        Me.FuncHK5.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK5.Location = New System.Drawing.Point(495, 172)
        Me.FuncHK5.Name = "FuncHK5"
        Me.FuncHK5.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK5.TabIndex = 19
        '
        'FuncHK4
        '
        Me.FuncHK4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK4.FormattingEnabled = True
        Me.FuncHK4.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK4.Location = New System.Drawing.Point(244, 136)
        Me.FuncHK4.Name = "FuncHK4"
        Me.FuncHK4.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK4.TabIndex = 7
        '
        'FuncHK3
        '
        Me.FuncHK3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK3.FormattingEnabled = True
        Me.FuncHK3.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK3.Location = New System.Drawing.Point(244, 102)
        Me.FuncHK3.Name = "FuncHK3"
        Me.FuncHK3.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK3.TabIndex = 5
        '
        'FuncHK2
        '
        Me.FuncHK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK2.FormattingEnabled = True
        Me.FuncHK2.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK2.Location = New System.Drawing.Point(244, 68)
        Me.FuncHK2.Name = "FuncHK2"
        Me.FuncHK2.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK2.TabIndex = 3
        '
        'FuncHK1
        '
        Me.FuncHK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuncHK1.FormattingEnabled = True
        Me.FuncHK1.Items.AddRange(New Object() {"TAB", "Star", "Plus", "Minus", "ESC", "F12", "F11", "F10", "F9", "F8", "F7", "F6", "F5", "F4", "F3", "F2", "F1", "(None)"})
        Me.FuncHK1.Location = New System.Drawing.Point(244, 34)
        Me.FuncHK1.Name = "FuncHK1"
        Me.FuncHK1.Size = New System.Drawing.Size(57, 21)
        Me.FuncHK1.TabIndex = 1
        '
        'ShiftHK0
        '
        Me.ShiftHK0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK0.FormattingEnabled = True
        Me.ShiftHK0.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK0.Location = New System.Drawing.Point(156, 172)
        Me.ShiftHK0.Name = "ShiftHK0"
        Me.ShiftHK0.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK0.TabIndex = 8
        '
        'ShiftHK9
        '
        Me.ShiftHK9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK9.FormattingEnabled = True
        Me.ShiftHK9.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK9.Location = New System.Drawing.Point(406, 136)
        Me.ShiftHK9.Name = "ShiftHK9"
        Me.ShiftHK9.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK9.TabIndex = 16
        '
        'ShiftHK8
        '
        Me.ShiftHK8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK8.FormattingEnabled = True
        Me.ShiftHK8.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK8.Location = New System.Drawing.Point(406, 102)
        Me.ShiftHK8.Name = "ShiftHK8"
        Me.ShiftHK8.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK8.TabIndex = 14
        '
        'ShiftHK7
        '
        Me.ShiftHK7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK7.FormattingEnabled = True
        Me.ShiftHK7.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK7.Location = New System.Drawing.Point(406, 68)
        Me.ShiftHK7.Name = "ShiftHK7"
        Me.ShiftHK7.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK7.TabIndex = 12
        '
        'ShiftHK6
        '
        Me.ShiftHK6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK6.FormattingEnabled = True
        Me.ShiftHK6.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK6.Location = New System.Drawing.Point(406, 34)
        Me.ShiftHK6.Name = "ShiftHK6"
        Me.ShiftHK6.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK6.TabIndex = 10
        '
        'ShiftHK5
        '
        Me.ShiftHK5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK5.FormattingEnabled = True
        Me.ShiftHK5.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK5.Location = New System.Drawing.Point(407, 172)
        Me.ShiftHK5.Name = "ShiftHK5"
        Me.ShiftHK5.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK5.TabIndex = 18
        '
        'ShiftHK4
        '
        Me.ShiftHK4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK4.FormattingEnabled = True
        Me.ShiftHK4.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK4.Location = New System.Drawing.Point(156, 136)
        Me.ShiftHK4.Name = "ShiftHK4"
        Me.ShiftHK4.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK4.TabIndex = 6
        '
        'ShiftHK3
        '
        Me.ShiftHK3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK3.FormattingEnabled = True
        Me.ShiftHK3.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK3.Location = New System.Drawing.Point(156, 102)
        Me.ShiftHK3.Name = "ShiftHK3"
        Me.ShiftHK3.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK3.TabIndex = 4
        '
        'ShiftHK2
        '
        Me.ShiftHK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK2.FormattingEnabled = True
        Me.ShiftHK2.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK2.Location = New System.Drawing.Point(156, 68)
        Me.ShiftHK2.Name = "ShiftHK2"
        Me.ShiftHK2.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK2.TabIndex = 2
        '
        'ShiftHK1
        '
        Me.ShiftHK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShiftHK1.FormattingEnabled = True
        Me.ShiftHK1.Items.AddRange(New Object() {"ALT", "CTRL", "SHIFT", "(None)"})
        Me.ShiftHK1.Location = New System.Drawing.Point(156, 34)
        Me.ShiftHK1.Name = "ShiftHK1"
        Me.ShiftHK1.Size = New System.Drawing.Size(82, 21)
        Me.ShiftHK1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.RenameToolStripMenuItem, Me.PropertiesToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(128, 92)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.OpenToolStripMenuItem.Text = "Connect"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.RenameToolStripMenuItem.Text = "Rename"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'CustICAIcon
        '
        Me.CustICAIcon.ImageStream = CType(resources.GetObject("CustICAIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CustICAIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.CustICAIcon.Images.SetKeyName(0, "000_IcaFolder_h256_256.gif")
        Me.CustICAIcon.Images.SetKeyName(1, "000_IcaNotepad_h32bit_256.png")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(115, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Delivery Controller"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(115, 45)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'SrvList
        '
        Me.SrvList.FormattingEnabled = True
        Me.SrvList.Location = New System.Drawing.Point(211, 16)
        Me.SrvList.Name = "SrvList"
        Me.SrvList.Size = New System.Drawing.Size(192, 21)
        Me.SrvList.TabIndex = 0
        '
        'XMLPort
        '
        Me.XMLPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XMLPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XMLPort.Location = New System.Drawing.Point(466, 17)
        Me.XMLPort.Name = "XMLPort"
        Me.XMLPort.Size = New System.Drawing.Size(63, 20)
        Me.XMLPort.TabIndex = 37
        Me.XMLPort.Text = "80"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(409, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "XML Port"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(597, 357)
        Me.Controls.Add(Me.XMLPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnAbout)
        Me.Controls.Add(Me.SrvList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Citrix QuickLaunch"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.BitmapCacheSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.MouseTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KBTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Domain As System.Windows.Forms.TextBox
    Friend WithEvents Pwd As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Username As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SrvList As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PubAppList As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnAbout As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CustICAIcon As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents EnableSR As System.Windows.Forms.CheckBox
    Friend WithEvents ScreenP100 As System.Windows.Forms.TextBox
    Friend WithEvents DisplayColor As System.Windows.Forms.ComboBox
    Friend WithEvents DisplaySize As System.Windows.Forms.ComboBox
    Friend WithEvents SecureICA As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents ShiftHK1 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK0 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK9 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK8 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK7 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK6 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK5 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK4 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK3 As System.Windows.Forms.ComboBox
    Friend WithEvents ShiftHK2 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK0 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK9 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK8 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK7 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK6 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK5 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK4 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK3 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK2 As System.Windows.Forms.ComboBox
    Friend WithEvents FuncHK1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnHKDisable As System.Windows.Forms.Button
    Friend WithEvents BtnHKDefaults As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MouseTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents KBTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CAMLevel As System.Windows.Forms.ComboBox
    Friend WithEvents CAM As System.Windows.Forms.CheckBox
    Friend WithEvents CPM As System.Windows.Forms.CheckBox
    Friend WithEvents CDM As System.Windows.Forms.CheckBox
    Friend WithEvents PrintScreen As System.Windows.Forms.CheckBox
    Friend WithEvents CompressICA As System.Windows.Forms.CheckBox
    Friend WithEvents WinKeyChoice As System.Windows.Forms.ComboBox
    Friend WithEvents WinKey As System.Windows.Forms.CheckBox
    Friend WithEvents CDMDynamic As System.Windows.Forms.CheckBox
    Friend WithEvents CDMReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BitmapCacheSizeNew As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapCacheSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents BitmapCacheFolder As System.Windows.Forms.Label
    Friend WithEvents BitmapLocation As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapCaching As System.Windows.Forms.CheckBox
    Friend WithEvents CPMProperties As System.Windows.Forms.CheckBox
    Friend WithEvents CDMDisableDrives As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapLocationFolder As System.Windows.Forms.Label
    Friend WithEvents CDMDriveList As System.Windows.Forms.TextBox
    Friend WithEvents ProxyMode As System.Windows.Forms.CheckBox
    Friend WithEvents KBLayout As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Anon As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents EnableDesktopViewer As System.Windows.Forms.CheckBox
    Friend WithEvents EDTOff As System.Windows.Forms.RadioButton
    Friend WithEvents EDTOn As System.Windows.Forms.RadioButton
    Friend WithEvents EDT As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents XMLPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnEnum As System.Windows.Forms.Button
    Friend WithEvents KeyboardForceLEDUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents AllowHotkey As System.Windows.Forms.CheckBox
    Friend WithEvents DisableAudioQueuing As System.Windows.Forms.CheckBox
    Friend WithEvents EnablePreviewForMultiMonitor As System.Windows.Forms.CheckBox
    Friend WithEvents TopMostonFullScreen As System.Windows.Forms.CheckBox

End Class
