Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Add ICA Connection", "000_IcaFolder_h256_256.gif")
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnAbout = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCreateICA = New System.Windows.Forms.Button
        Me.BtnConnect1 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DeleteICAFile = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DisableLB = New System.Windows.Forms.CheckBox
        Me.PubAppList = New System.Windows.Forms.ComboBox
        Me.RdXD = New System.Windows.Forms.RadioButton
        Me.RdPubApp = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.rdXA = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.XMLPort = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Browser2 = New System.Windows.Forms.RadioButton
        Me.Browser1 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnSSO = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Domain = New System.Windows.Forms.TextBox
        Me.Pwd = New System.Windows.Forms.MaskedTextBox
        Me.Username = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.CDMDriveList = New System.Windows.Forms.TextBox
        Me.CPMProperties = New System.Windows.Forms.CheckBox
        Me.CDMDisableDrives = New System.Windows.Forms.CheckBox
        Me.CDMDynamic = New System.Windows.Forms.CheckBox
        Me.CDMReadOnly = New System.Windows.Forms.CheckBox
        Me.PrintScreen = New System.Windows.Forms.CheckBox
        Me.CAMLevel = New System.Windows.Forms.ComboBox
        Me.CAM = New System.Windows.Forms.CheckBox
        Me.CPM = New System.Windows.Forms.CheckBox
        Me.CDM = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ProxyMode = New System.Windows.Forms.CheckBox
        Me.CompressICA = New System.Windows.Forms.CheckBox
        Me.WinKeyChoice = New System.Windows.Forms.ComboBox
        Me.WinKey = New System.Windows.Forms.CheckBox
        Me.EnableSR = New System.Windows.Forms.CheckBox
        Me.EnableDesktopViewer = New System.Windows.Forms.CheckBox
        Me.ScreenP100 = New System.Windows.Forms.TextBox
        Me.DisplayColor = New System.Windows.Forms.ComboBox
        Me.DisplaySize = New System.Windows.Forms.ComboBox
        Me.SecureICA = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.BitmapLocationFolder = New System.Windows.Forms.Label
        Me.BitmapCacheSizeNew = New System.Windows.Forms.CheckBox
        Me.BitmapCacheSize = New System.Windows.Forms.NumericUpDown
        Me.BitmapCacheFolder = New System.Windows.Forms.Label
        Me.BitmapLocation = New System.Windows.Forms.CheckBox
        Me.BitmapCaching = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.SLRQueue = New System.Windows.Forms.CheckBox
        Me.SLRMouse = New System.Windows.Forms.CheckBox
        Me.SLRText = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.MouseTimer = New System.Windows.Forms.NumericUpDown
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.KBTimer = New System.Windows.Forms.NumericUpDown
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.BtnHKDisable = New System.Windows.Forms.Button
        Me.BtnHKDefaults = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.FuncHK0 = New System.Windows.Forms.ComboBox
        Me.FuncHK9 = New System.Windows.Forms.ComboBox
        Me.FuncHK8 = New System.Windows.Forms.ComboBox
        Me.FuncHK7 = New System.Windows.Forms.ComboBox
        Me.FuncHK6 = New System.Windows.Forms.ComboBox
        Me.FuncHK5 = New System.Windows.Forms.ComboBox
        Me.FuncHK4 = New System.Windows.Forms.ComboBox
        Me.FuncHK3 = New System.Windows.Forms.ComboBox
        Me.FuncHK2 = New System.Windows.Forms.ComboBox
        Me.FuncHK1 = New System.Windows.Forms.ComboBox
        Me.ShiftHK0 = New System.Windows.Forms.ComboBox
        Me.ShiftHK9 = New System.Windows.Forms.ComboBox
        Me.ShiftHK8 = New System.Windows.Forms.ComboBox
        Me.ShiftHK7 = New System.Windows.Forms.ComboBox
        Me.ShiftHK6 = New System.Windows.Forms.ComboBox
        Me.ShiftHK5 = New System.Windows.Forms.ComboBox
        Me.ShiftHK4 = New System.Windows.Forms.ComboBox
        Me.ShiftHK3 = New System.Windows.Forms.ComboBox
        Me.ShiftHK2 = New System.Windows.Forms.ComboBox
        Me.ShiftHK1 = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustICAIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SrvList = New System.Windows.Forms.ComboBox
        Me.BtnConnect = New System.Windows.Forms.Button
        Me.BtnOptions = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.AxICAClient1 = New AxWFICALib.AxICAClient
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.TabPage5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxICAClient1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAbout
        '
        Me.BtnAbout.ImageIndex = 4
        Me.BtnAbout.ImageList = Me.ImageList1
        Me.BtnAbout.Location = New System.Drawing.Point(508, 12)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(51, 43)
        Me.BtnAbout.TabIndex = 36
        Me.BtnAbout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnAbout, "About DaltaTo")
        Me.BtnAbout.UseVisualStyleBackColor = True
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
        'BtnSave
        '
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSave.ImageIndex = 1
        Me.BtnSave.ImageList = Me.ImageList1
        Me.BtnSave.Location = New System.Drawing.Point(114, 23)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 53)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = vbCr + "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnSave, "Save settings as custom ICA connection")
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCreateICA
        '
        Me.BtnCreateICA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCreateICA.ImageIndex = 3
        Me.BtnCreateICA.ImageList = Me.ImageList1
        Me.BtnCreateICA.Location = New System.Drawing.Point(202, 23)
        Me.BtnCreateICA.Name = "BtnCreateICA"
        Me.BtnCreateICA.Size = New System.Drawing.Size(67, 53)
        Me.BtnCreateICA.TabIndex = 2
        Me.BtnCreateICA.Text = "ICA File"
        Me.BtnCreateICA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnCreateICA, "Create ICA file")
        Me.BtnCreateICA.UseVisualStyleBackColor = True
        '
        'BtnConnect1
        '
        Me.BtnConnect1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConnect1.ImageIndex = 21
        Me.BtnConnect1.ImageList = Me.ImageList1
        Me.BtnConnect1.Location = New System.Drawing.Point(20, 23)
        Me.BtnConnect1.Name = "BtnConnect1"
        Me.BtnConnect1.Size = New System.Drawing.Size(67, 53)
        Me.BtnConnect1.TabIndex = 0
        Me.BtnConnect1.Text = vbCr + "Connect"
        Me.BtnConnect1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BtnConnect1, "Connect using current settings")
        Me.BtnConnect1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(3, 100)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(592, 337)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ImageIndex = 7
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(584, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BtnConnect1)
        Me.GroupBox5.Controls.Add(Me.BtnSave)
        Me.GroupBox5.Controls.Add(Me.DeleteICAFile)
        Me.GroupBox5.Controls.Add(Me.BtnCreateICA)
        Me.GroupBox5.Location = New System.Drawing.Point(283, 158)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(288, 126)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Manage Current Connection "
        '
        'DeleteICAFile
        '
        Me.DeleteICAFile.AutoSize = True
        Me.DeleteICAFile.Checked = True
        Me.DeleteICAFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DeleteICAFile.Location = New System.Drawing.Point(20, 99)
        Me.DeleteICAFile.Name = "DeleteICAFile"
        Me.DeleteICAFile.Size = New System.Drawing.Size(181, 17)
        Me.DeleteICAFile.TabIndex = 0
        Me.DeleteICAFile.Text = "Delete temporary created ICA file"
        Me.DeleteICAFile.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DisableLB)
        Me.GroupBox4.Controls.Add(Me.PubAppList)
        Me.GroupBox4.Controls.Add(Me.RdXD)
        Me.GroupBox4.Controls.Add(Me.RdPubApp)
        Me.GroupBox4.Controls.Add(Me.ProgressBar1)
        Me.GroupBox4.Controls.Add(Me.rdXA)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 75)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(570, 68)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Choose connection type "
        '
        'DisableLB
        '
        Me.DisableLB.AutoSize = True
        Me.DisableLB.Location = New System.Drawing.Point(435, 45)
        Me.DisableLB.Name = "DisableLB"
        Me.DisableLB.Size = New System.Drawing.Size(128, 17)
        Me.DisableLB.TabIndex = 3
        Me.DisableLB.Text = "Launch on this server"
        Me.DisableLB.UseVisualStyleBackColor = True
        Me.DisableLB.Visible = False
        '
        'PubAppList
        '
        Me.PubAppList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.PubAppList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PubAppList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PubAppList.FormattingEnabled = True
        Me.PubAppList.Items.AddRange(New Object() {"(none)", "notepad", "test published application", "test very long name for a published application on XenApp"})
        Me.PubAppList.Location = New System.Drawing.Point(6, 43)
        Me.PubAppList.Name = "PubAppList"
        Me.PubAppList.Size = New System.Drawing.Size(412, 21)
        Me.PubAppList.TabIndex = 4
        Me.PubAppList.Visible = False
        '
        'RdXD
        '
        Me.RdXD.AutoSize = True
        Me.RdXD.Location = New System.Drawing.Point(228, 20)
        Me.RdXD.Name = "RdXD"
        Me.RdXD.Size = New System.Drawing.Size(96, 17)
        Me.RdXD.TabIndex = 2
        Me.RdXD.Text = "to XenDesktop"
        Me.RdXD.UseVisualStyleBackColor = True
        '
        'RdPubApp
        '
        Me.RdPubApp.AutoSize = True
        Me.RdPubApp.Location = New System.Drawing.Point(84, 20)
        Me.RdPubApp.Name = "RdPubApp"
        Me.RdPubApp.Size = New System.Drawing.Size(138, 17)
        Me.RdPubApp.TabIndex = 1
        Me.RdPubApp.Text = "to Published Application"
        Me.RdPubApp.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(475, 20)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(88, 15)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'rdXA
        '
        Me.rdXA.AutoSize = True
        Me.rdXA.Checked = True
        Me.rdXA.Location = New System.Drawing.Point(6, 20)
        Me.rdXA.Name = "rdXA"
        Me.rdXA.Size = New System.Drawing.Size(75, 17)
        Me.rdXA.TabIndex = 0
        Me.rdXA.TabStop = True
        Me.rdXA.Text = "to XenApp"
        Me.rdXA.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.XMLPort)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Browser2)
        Me.GroupBox2.Controls.Add(Me.Browser1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(572, 54)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Enumeration Type "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(297, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(234, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "TCP/IP Browsing requires an 11.0 client or older"
        Me.Label21.Visible = False
        '
        'XMLPort
        '
        Me.XMLPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XMLPort.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.XMLPort.Location = New System.Drawing.Point(139, 21)
        Me.XMLPort.Name = "XMLPort"
        Me.XMLPort.Size = New System.Drawing.Size(63, 20)
        Me.XMLPort.TabIndex = 1
        Me.XMLPort.Text = "80"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(81, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "XML Port"
        '
        'Browser2
        '
        Me.Browser2.AutoSize = True
        Me.Browser2.Location = New System.Drawing.Point(230, 21)
        Me.Browser2.Name = "Browser2"
        Me.Browser2.Size = New System.Drawing.Size(61, 17)
        Me.Browser2.TabIndex = 2
        Me.Browser2.Text = "TCP/IP"
        Me.Browser2.UseVisualStyleBackColor = True
        '
        'Browser1
        '
        Me.Browser1.AutoSize = True
        Me.Browser1.Checked = True
        Me.Browser1.Location = New System.Drawing.Point(12, 21)
        Me.Browser1.Name = "Browser1"
        Me.Browser1.Size = New System.Drawing.Size(47, 17)
        Me.Browser1.TabIndex = 0
        Me.Browser1.TabStop = True
        Me.Browser1.Text = "XML"
        Me.Browser1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnSSO)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Domain)
        Me.GroupBox1.Controls.Add(Me.Pwd)
        Me.GroupBox1.Controls.Add(Me.Username)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 126)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Credentials "
        '
        'BtnSSO
        '
        Me.BtnSSO.AutoSize = True
        Me.BtnSSO.Location = New System.Drawing.Point(17, 99)
        Me.BtnSSO.Name = "BtnSSO"
        Me.BtnSSO.Size = New System.Drawing.Size(188, 17)
        Me.BtnSSO.TabIndex = 3
        Me.BtnSSO.Text = "Use local username and password"
        Me.BtnSSO.UseVisualStyleBackColor = True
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
        Me.TabPage2.Size = New System.Drawing.Size(584, 294)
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
        Me.GroupBox8.Location = New System.Drawing.Point(7, 166)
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
        Me.TabPage3.Size = New System.Drawing.Size(584, 294)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SpeedScreen"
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
        Me.GroupBox9.Location = New System.Drawing.Point(17, 197)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(535, 75)
        Me.GroupBox9.TabIndex = 12
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = " Bitmap Caching "
        '
        'BitmapLocationFolder
        '
        Me.BitmapLocationFolder.AutoSize = True
        Me.BitmapLocationFolder.Location = New System.Drawing.Point(226, 49)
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
        Me.BitmapLocation.Location = New System.Drawing.Point(17, 48)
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
        Me.GroupBox7.Controls.Add(Me.SLRQueue)
        Me.GroupBox7.Controls.Add(Me.SLRMouse)
        Me.GroupBox7.Controls.Add(Me.SLRText)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 107)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(535, 75)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " SpeedScreen Latency Reduction "
        '
        'SLRQueue
        '
        Me.SLRQueue.AutoSize = True
        Me.SLRQueue.Location = New System.Drawing.Point(17, 44)
        Me.SLRQueue.Name = "SLRQueue"
        Me.SLRQueue.Size = New System.Drawing.Size(254, 17)
        Me.SLRQueue.TabIndex = 2
        Me.SLRQueue.Text = "Enable Queue mouse movments and keystrokes"
        Me.SLRQueue.UseVisualStyleBackColor = True
        '
        'SLRMouse
        '
        Me.SLRMouse.AutoSize = True
        Me.SLRMouse.Location = New System.Drawing.Point(226, 21)
        Me.SLRMouse.Name = "SLRMouse"
        Me.SLRMouse.Size = New System.Drawing.Size(171, 17)
        Me.SLRMouse.TabIndex = 1
        Me.SLRMouse.Text = "Enable Mouse Click Feedback"
        Me.SLRMouse.UseVisualStyleBackColor = True
        '
        'SLRText
        '
        Me.SLRText.AutoSize = True
        Me.SLRText.Location = New System.Drawing.Point(17, 21)
        Me.SLRText.Name = "SLRText"
        Me.SLRText.Size = New System.Drawing.Size(140, 17)
        Me.SLRText.TabIndex = 0
        Me.SLRText.Text = "Enable Local Text Echo"
        Me.SLRText.UseVisualStyleBackColor = True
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
        Me.TabPage4.Size = New System.Drawing.Size(584, 294)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hotkeys"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'BtnHKDisable
        '
        Me.BtnHKDisable.Location = New System.Drawing.Point(331, 246)
        Me.BtnHKDisable.Name = "BtnHKDisable"
        Me.BtnHKDisable.Size = New System.Drawing.Size(134, 31)
        Me.BtnHKDisable.TabIndex = 21
        Me.BtnHKDisable.Text = "Disable HotKeys"
        Me.BtnHKDisable.UseVisualStyleBackColor = True
        '
        'BtnHKDefaults
        '
        Me.BtnHKDefaults.Location = New System.Drawing.Point(133, 246)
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
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.ListView1)
        Me.TabPage5.ImageIndex = 19
        Me.TabPage5.Location = New System.Drawing.Point(4, 39)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(584, 294)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Connections"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Control
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListView1.LargeImageList = Me.CustICAIcon
        Me.ListView1.Location = New System.Drawing.Point(5, 6)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(573, 264)
        Me.ListView1.TabIndex = 35
        Me.ListView1.UseCompatibleStateImageBehavior = False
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
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Server name"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._000_Client_logo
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
        Me.SrvList.Location = New System.Drawing.Point(189, 15)
        Me.SrvList.Name = "SrvList"
        Me.SrvList.Size = New System.Drawing.Size(206, 21)
        Me.SrvList.TabIndex = 0
        '
        'BtnConnect
        '
        Me.BtnConnect.Location = New System.Drawing.Point(127, 54)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(88, 24)
        Me.BtnConnect.TabIndex = 1
        Me.BtnConnect.Text = "Connect"
        Me.BtnConnect.UseVisualStyleBackColor = True
        '
        'BtnOptions
        '
        Me.BtnOptions.Location = New System.Drawing.Point(407, 54)
        Me.BtnOptions.Name = "BtnOptions"
        Me.BtnOptions.Size = New System.Drawing.Size(88, 24)
        Me.BtnOptions.TabIndex = 2
        Me.BtnOptions.Text = "Options >>"
        Me.BtnOptions.UseVisualStyleBackColor = True
        '
        'AxICAClient1
        '
        Me.AxICAClient1.Enabled = True
        Me.AxICAClient1.Location = New System.Drawing.Point(0, 0)
        Me.AxICAClient1.Name = "AxICAClient1"
        Me.AxICAClient1.OcxState = CType(resources.GetObject("AxICAClient1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxICAClient1.Size = New System.Drawing.Size(0, 0)
        Me.AxICAClient1.TabIndex = 37
        Me.AxICAClient1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(597, 440)
        Me.Controls.Add(Me.AxICAClient1)
        Me.Controls.Add(Me.BtnOptions)
        Me.Controls.Add(Me.BtnAbout)
        Me.Controls.Add(Me.BtnConnect)
        Me.Controls.Add(Me.SrvList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaltaTo"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
        Me.TabPage5.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxICAClient1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
