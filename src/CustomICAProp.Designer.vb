<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomICAProp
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ConnectionName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.XASrv = New System.Windows.Forms.TextBox
        Me.Browser1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.XMLPort = New System.Windows.Forms.TextBox
        Me.Browser2 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdXA = New System.Windows.Forms.RadioButton
        Me.RdPubApp = New System.Windows.Forms.RadioButton
        Me.rdXD = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.PubAppList = New System.Windows.Forms.ComboBox
        Me.DisableLB = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DisplaySize = New System.Windows.Forms.ComboBox
        Me.ScreenP100 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DisplayColor = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SecureICA = New System.Windows.Forms.ComboBox
        Me.BtnSSO = New System.Windows.Forms.CheckBox
        Me.EnableDesktopViewer = New System.Windows.Forms.CheckBox
        Me.EnableSR = New System.Windows.Forms.CheckBox
        Me.ProxyMode = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CDM = New System.Windows.Forms.CheckBox
        Me.CDMReadOnly = New System.Windows.Forms.CheckBox
        Me.CAM = New System.Windows.Forms.CheckBox
        Me.CAMLevel = New System.Windows.Forms.ComboBox
        Me.CDMDisableDrives = New System.Windows.Forms.CheckBox
        Me.CDMDriveList = New System.Windows.Forms.TextBox
        Me.PrintScreen = New System.Windows.Forms.CheckBox
        Me.CPM = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.KBTimer = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.MouseTimer = New System.Windows.Forms.NumericUpDown
        Me.SLRText = New System.Windows.Forms.CheckBox
        Me.SLRMouse = New System.Windows.Forms.CheckBox
        Me.BitmapCaching = New System.Windows.Forms.CheckBox
        Me.BitmapLocation = New System.Windows.Forms.CheckBox
        Me.BitmapLocationFolder = New System.Windows.Forms.Label
        Me.BitmapCacheSizeNew = New System.Windows.Forms.CheckBox
        Me.BitmapCacheSize = New System.Windows.Forms.NumericUpDown
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.KBTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MouseTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BitmapCacheSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'ConnectionName
        '
        Me.ConnectionName.Location = New System.Drawing.Point(90, 12)
        Me.ConnectionName.Name = "ConnectionName"
        Me.ConnectionName.ReadOnly = True
        Me.ConnectionName.Size = New System.Drawing.Size(250, 20)
        Me.ConnectionName.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.XASrv)
        Me.GroupBox1.Controls.Add(Me.Browser1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.XMLPort)
        Me.GroupBox1.Controls.Add(Me.Browser2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(572, 78)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Server "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Server name"
        '
        'XASrv
        '
        Me.XASrv.Location = New System.Drawing.Point(90, 19)
        Me.XASrv.Name = "XASrv"
        Me.XASrv.Size = New System.Drawing.Size(206, 20)
        Me.XASrv.TabIndex = 1
        '
        'Browser1
        '
        Me.Browser1.AutoSize = True
        Me.Browser1.Checked = True
        Me.Browser1.Location = New System.Drawing.Point(12, 48)
        Me.Browser1.Name = "Browser1"
        Me.Browser1.Size = New System.Drawing.Size(47, 17)
        Me.Browser1.TabIndex = 2
        Me.Browser1.TabStop = True
        Me.Browser1.Text = "XML"
        Me.Browser1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "XML Port"
        '
        'XMLPort
        '
        Me.XMLPort.Location = New System.Drawing.Point(139, 47)
        Me.XMLPort.Name = "XMLPort"
        Me.XMLPort.Size = New System.Drawing.Size(63, 20)
        Me.XMLPort.TabIndex = 4
        Me.XMLPort.Text = "80"
        '
        'Browser2
        '
        Me.Browser2.AutoSize = True
        Me.Browser2.Location = New System.Drawing.Point(230, 48)
        Me.Browser2.Name = "Browser2"
        Me.Browser2.Size = New System.Drawing.Size(61, 17)
        Me.Browser2.TabIndex = 5
        Me.Browser2.Text = "TCP/IP"
        Me.Browser2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdXA)
        Me.GroupBox2.Controls.Add(Me.RdPubApp)
        Me.GroupBox2.Controls.Add(Me.rdXD)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Controls.Add(Me.PubAppList)
        Me.GroupBox2.Controls.Add(Me.DisableLB)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(572, 72)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Choose connection type "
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
        'RdPubApp
        '
        Me.RdPubApp.AutoSize = True
        Me.RdPubApp.Location = New System.Drawing.Point(100, 20)
        Me.RdPubApp.Name = "RdPubApp"
        Me.RdPubApp.Size = New System.Drawing.Size(138, 17)
        Me.RdPubApp.TabIndex = 1
        Me.RdPubApp.Text = "to Published Application"
        Me.RdPubApp.UseVisualStyleBackColor = True
        '
        'rdXD
        '
        Me.rdXD.AutoSize = True
        Me.rdXD.Location = New System.Drawing.Point(290, 20)
        Me.rdXD.Name = "rdXD"
        Me.rdXD.Size = New System.Drawing.Size(96, 17)
        Me.rdXD.TabIndex = 2
        Me.rdXD.Text = "to XenDesktop"
        Me.rdXD.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(475, 20)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(88, 15)
        Me.ProgressBar1.TabIndex = 3
        Me.ProgressBar1.Visible = False
        '
        'PubAppList
        '
        Me.PubAppList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PubAppList.FormattingEnabled = True
        Me.PubAppList.Items.AddRange(New Object() {"(none)", "notepad", "test published application", "test very long name for a published application on XenApp"})
        Me.PubAppList.Location = New System.Drawing.Point(6, 43)
        Me.PubAppList.Name = "PubAppList"
        Me.PubAppList.Size = New System.Drawing.Size(412, 21)
        Me.PubAppList.TabIndex = 4
        Me.PubAppList.Visible = False
        '
        'DisableLB
        '
        Me.DisableLB.AutoSize = True
        Me.DisableLB.Location = New System.Drawing.Point(435, 45)
        Me.DisableLB.Name = "DisableLB"
        Me.DisableLB.Size = New System.Drawing.Size(128, 17)
        Me.DisableLB.TabIndex = 5
        Me.DisableLB.Text = "Launch on this server"
        Me.DisableLB.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.DisplaySize)
        Me.GroupBox3.Controls.Add(Me.ScreenP100)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.DisplayColor)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.SecureICA)
        Me.GroupBox3.Controls.Add(Me.BtnSSO)
        Me.GroupBox3.Controls.Add(Me.EnableDesktopViewer)
        Me.GroupBox3.Controls.Add(Me.EnableSR)
        Me.GroupBox3.Controls.Add(Me.ProxyMode)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 202)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(572, 104)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " Session Options "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Display Type"
        '
        'DisplaySize
        '
        Me.DisplaySize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplaySize.FormattingEnabled = True
        Me.DisplaySize.Items.AddRange(New Object() {"1024x768", "1280x1024", "1600x1200", "800x600", "640x480", "Full Screen", "Screen Percent", "Seamless"})
        Me.DisplaySize.Location = New System.Drawing.Point(105, 19)
        Me.DisplaySize.Name = "DisplaySize"
        Me.DisplaySize.Size = New System.Drawing.Size(108, 21)
        Me.DisplaySize.TabIndex = 1
        '
        'ScreenP100
        '
        Me.ScreenP100.Location = New System.Drawing.Point(219, 19)
        Me.ScreenP100.Name = "ScreenP100"
        Me.ScreenP100.Size = New System.Drawing.Size(23, 20)
        Me.ScreenP100.TabIndex = 2
        Me.ScreenP100.Text = "95"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(306, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Color Depth"
        '
        'DisplayColor
        '
        Me.DisplayColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayColor.FormattingEnabled = True
        Me.DisplayColor.Items.AddRange(New Object() {"4 bit", "8 bit", "16 bit", "24/32 bit"})
        Me.DisplayColor.Location = New System.Drawing.Point(379, 19)
        Me.DisplayColor.Name = "DisplayColor"
        Me.DisplayColor.Size = New System.Drawing.Size(108, 21)
        Me.DisplayColor.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Encryption Level"
        '
        'SecureICA
        '
        Me.SecureICA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SecureICA.FormattingEnabled = True
        Me.SecureICA.Items.AddRange(New Object() {"Basic", "RC5 - 128 bit", "RC5 - 56 bit", "RC5 - 40 bit", "RC5 - 128 bit logon only"})
        Me.SecureICA.Location = New System.Drawing.Point(105, 46)
        Me.SecureICA.Name = "SecureICA"
        Me.SecureICA.Size = New System.Drawing.Size(137, 21)
        Me.SecureICA.TabIndex = 6
        '
        'BtnSSO
        '
        Me.BtnSSO.AutoSize = True
        Me.BtnSSO.Location = New System.Drawing.Point(306, 48)
        Me.BtnSSO.Name = "BtnSSO"
        Me.BtnSSO.Size = New System.Drawing.Size(188, 17)
        Me.BtnSSO.TabIndex = 7
        Me.BtnSSO.Text = "Use local username and password"
        Me.BtnSSO.UseVisualStyleBackColor = True
        '
        'EnableDesktopViewer
        '
        Me.EnableDesktopViewer.AutoSize = True
        Me.EnableDesktopViewer.Location = New System.Drawing.Point(12, 77)
        Me.EnableDesktopViewer.Name = "EnableDesktopViewer"
        Me.EnableDesktopViewer.Size = New System.Drawing.Size(137, 17)
        Me.EnableDesktopViewer.TabIndex = 8
        Me.EnableDesktopViewer.Text = "Enable Desktop Viewer"
        Me.EnableDesktopViewer.UseVisualStyleBackColor = True
        '
        'EnableSR
        '
        Me.EnableSR.AutoSize = True
        Me.EnableSR.Checked = True
        Me.EnableSR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableSR.Location = New System.Drawing.Point(198, 77)
        Me.EnableSR.Name = "EnableSR"
        Me.EnableSR.Size = New System.Drawing.Size(146, 17)
        Me.EnableSR.TabIndex = 9
        Me.EnableSR.Text = "Enable Session Reliability"
        Me.EnableSR.UseVisualStyleBackColor = True
        '
        'ProxyMode
        '
        Me.ProxyMode.AutoSize = True
        Me.ProxyMode.Checked = True
        Me.ProxyMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ProxyMode.Location = New System.Drawing.Point(379, 77)
        Me.ProxyMode.Name = "ProxyMode"
        Me.ProxyMode.Size = New System.Drawing.Size(147, 17)
        Me.ProxyMode.TabIndex = 10
        Me.ProxyMode.Text = "Use Web Browser's proxy"
        Me.ProxyMode.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CDM)
        Me.GroupBox4.Controls.Add(Me.CDMReadOnly)
        Me.GroupBox4.Controls.Add(Me.CAM)
        Me.GroupBox4.Controls.Add(Me.CAMLevel)
        Me.GroupBox4.Controls.Add(Me.CDMDisableDrives)
        Me.GroupBox4.Controls.Add(Me.CDMDriveList)
        Me.GroupBox4.Controls.Add(Me.PrintScreen)
        Me.GroupBox4.Controls.Add(Me.CPM)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 312)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(572, 104)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Mappings "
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
        'CDMReadOnly
        '
        Me.CDMReadOnly.AutoSize = True
        Me.CDMReadOnly.Location = New System.Drawing.Point(230, 19)
        Me.CDMReadOnly.Name = "CDMReadOnly"
        Me.CDMReadOnly.Size = New System.Drawing.Size(171, 17)
        Me.CDMReadOnly.TabIndex = 1
        Me.CDMReadOnly.Text = "Enable Read-Only client drives"
        Me.CDMReadOnly.UseVisualStyleBackColor = True
        '
        'CAM
        '
        Me.CAM.AutoSize = True
        Me.CAM.Checked = True
        Me.CAM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CAM.Location = New System.Drawing.Point(13, 47)
        Me.CAM.Name = "CAM"
        Me.CAM.Size = New System.Drawing.Size(131, 17)
        Me.CAM.TabIndex = 2
        Me.CAM.Text = "Enable audio mapping"
        Me.CAM.UseVisualStyleBackColor = True
        '
        'CAMLevel
        '
        Me.CAMLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CAMLevel.FormattingEnabled = True
        Me.CAMLevel.Items.AddRange(New Object() {"High", "Low", "Medium"})
        Me.CAMLevel.Location = New System.Drawing.Point(180, 45)
        Me.CAMLevel.Name = "CAMLevel"
        Me.CAMLevel.Size = New System.Drawing.Size(105, 21)
        Me.CAMLevel.Sorted = True
        Me.CAMLevel.TabIndex = 3
        '
        'CDMDisableDrives
        '
        Me.CDMDisableDrives.AutoSize = True
        Me.CDMDisableDrives.Location = New System.Drawing.Point(300, 47)
        Me.CDMDisableDrives.Name = "CDMDisableDrives"
        Me.CDMDisableDrives.Size = New System.Drawing.Size(159, 17)
        Me.CDMDisableDrives.TabIndex = 4
        Me.CDMDisableDrives.Text = "Disable specific client drives"
        Me.CDMDisableDrives.UseVisualStyleBackColor = True
        '
        'CDMDriveList
        '
        Me.CDMDriveList.Location = New System.Drawing.Point(490, 45)
        Me.CDMDriveList.Name = "CDMDriveList"
        Me.CDMDriveList.Size = New System.Drawing.Size(70, 20)
        Me.CDMDriveList.TabIndex = 5
        Me.CDMDriveList.Text = "A,B"
        '
        'PrintScreen
        '
        Me.PrintScreen.AutoSize = True
        Me.PrintScreen.Location = New System.Drawing.Point(13, 79)
        Me.PrintScreen.Name = "PrintScreen"
        Me.PrintScreen.Size = New System.Drawing.Size(177, 17)
        Me.PrintScreen.TabIndex = 6
        Me.PrintScreen.Text = "Send PrintScreen to the session"
        Me.PrintScreen.UseVisualStyleBackColor = True
        '
        'CPM
        '
        Me.CPM.AutoSize = True
        Me.CPM.Checked = True
        Me.CPM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CPM.Location = New System.Drawing.Point(230, 79)
        Me.CPM.Name = "CPM"
        Me.CPM.Size = New System.Drawing.Size(126, 17)
        Me.CPM.TabIndex = 7
        Me.CPM.Text = "Enable Client Printers"
        Me.CPM.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.KBTimer)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.MouseTimer)
        Me.GroupBox5.Controls.Add(Me.SLRText)
        Me.GroupBox5.Controls.Add(Me.SLRMouse)
        Me.GroupBox5.Controls.Add(Me.BitmapCaching)
        Me.GroupBox5.Controls.Add(Me.BitmapLocation)
        Me.GroupBox5.Controls.Add(Me.BitmapLocationFolder)
        Me.GroupBox5.Controls.Add(Me.BitmapCacheSizeNew)
        Me.GroupBox5.Controls.Add(Me.BitmapCacheSize)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 422)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(572, 104)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " SpeedScreen "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Keyboard Timer (ms)"
        '
        'KBTimer
        '
        Me.KBTimer.Location = New System.Drawing.Point(135, 19)
        Me.KBTimer.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.KBTimer.Name = "KBTimer"
        Me.KBTimer.Size = New System.Drawing.Size(50, 20)
        Me.KBTimer.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(200, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Mouse Timer (ms)"
        '
        'MouseTimer
        '
        Me.MouseTimer.Location = New System.Drawing.Point(310, 19)
        Me.MouseTimer.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.MouseTimer.Name = "MouseTimer"
        Me.MouseTimer.Size = New System.Drawing.Size(50, 20)
        Me.MouseTimer.TabIndex = 3
        '
        'SLRText
        '
        Me.SLRText.AutoSize = True
        Me.SLRText.Location = New System.Drawing.Point(12, 47)
        Me.SLRText.Name = "SLRText"
        Me.SLRText.Size = New System.Drawing.Size(140, 17)
        Me.SLRText.TabIndex = 4
        Me.SLRText.Text = "Enable Local Text Echo"
        Me.SLRText.UseVisualStyleBackColor = True
        '
        'SLRMouse
        '
        Me.SLRMouse.AutoSize = True
        Me.SLRMouse.Location = New System.Drawing.Point(200, 47)
        Me.SLRMouse.Name = "SLRMouse"
        Me.SLRMouse.Size = New System.Drawing.Size(171, 17)
        Me.SLRMouse.TabIndex = 5
        Me.SLRMouse.Text = "Enable Mouse Click Feedback"
        Me.SLRMouse.UseVisualStyleBackColor = True
        '
        'BitmapCaching
        '
        Me.BitmapCaching.AutoSize = True
        Me.BitmapCaching.Location = New System.Drawing.Point(410, 47)
        Me.BitmapCaching.Name = "BitmapCaching"
        Me.BitmapCaching.Size = New System.Drawing.Size(136, 17)
        Me.BitmapCaching.TabIndex = 6
        Me.BitmapCaching.Text = "Enable Bitmap Caching"
        Me.BitmapCaching.UseVisualStyleBackColor = True
        '
        'BitmapLocation
        '
        Me.BitmapLocation.AutoSize = True
        Me.BitmapLocation.Location = New System.Drawing.Point(12, 77)
        Me.BitmapLocation.Name = "BitmapLocation"
        Me.BitmapLocation.Size = New System.Drawing.Size(156, 17)
        Me.BitmapLocation.TabIndex = 7
        Me.BitmapLocation.Text = "Bitmap cache location"
        Me.BitmapLocation.UseVisualStyleBackColor = True
        '
        'BitmapLocationFolder
        '
        Me.BitmapLocationFolder.AutoSize = True
        Me.BitmapLocationFolder.Location = New System.Drawing.Point(170, 78)
        Me.BitmapLocationFolder.Name = "BitmapLocationFolder"
        Me.BitmapLocationFolder.Size = New System.Drawing.Size(19, 13)
        Me.BitmapLocationFolder.TabIndex = 8
        '
        'BitmapCacheSizeNew
        '
        Me.BitmapCacheSizeNew.AutoSize = True
        Me.BitmapCacheSizeNew.Location = New System.Drawing.Point(379, 77)
        Me.BitmapCacheSizeNew.Name = "BitmapCacheSizeNew"
        Me.BitmapCacheSizeNew.Size = New System.Drawing.Size(105, 17)
        Me.BitmapCacheSizeNew.TabIndex = 9
        Me.BitmapCacheSizeNew.Text = "Cache size"
        Me.BitmapCacheSizeNew.UseVisualStyleBackColor = True
        '
        'BitmapCacheSize
        '
        Me.BitmapCacheSize.Location = New System.Drawing.Point(490, 76)
        Me.BitmapCacheSize.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BitmapCacheSize.Name = "BitmapCacheSize"
        Me.BitmapCacheSize.Size = New System.Drawing.Size(70, 20)
        Me.BitmapCacheSize.TabIndex = 10
        Me.BitmapCacheSize.Value = New Decimal(New Integer() {8192, 0, 0, 0})
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(404, 535)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 24)
        Me.BtnOK.TabIndex = 7
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(499, 535)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(85, 24)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'CustomICAProp
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(596, 571)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ConnectionName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomICAProp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Properties"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.KBTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MouseTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BitmapCacheSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ConnectionName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XASrv As System.Windows.Forms.TextBox
    Friend WithEvents Browser1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents XMLPort As System.Windows.Forms.TextBox
    Friend WithEvents Browser2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdXA As System.Windows.Forms.RadioButton
    Friend WithEvents RdPubApp As System.Windows.Forms.RadioButton
    Friend WithEvents rdXD As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PubAppList As System.Windows.Forms.ComboBox
    Friend WithEvents DisableLB As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DisplaySize As System.Windows.Forms.ComboBox
    Friend WithEvents ScreenP100 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DisplayColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SecureICA As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSSO As System.Windows.Forms.CheckBox
    Friend WithEvents EnableDesktopViewer As System.Windows.Forms.CheckBox
    Friend WithEvents EnableSR As System.Windows.Forms.CheckBox
    Friend WithEvents ProxyMode As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CDM As System.Windows.Forms.CheckBox
    Friend WithEvents CDMReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents CAM As System.Windows.Forms.CheckBox
    Friend WithEvents CAMLevel As System.Windows.Forms.ComboBox
    Friend WithEvents CDMDisableDrives As System.Windows.Forms.CheckBox
    Friend WithEvents CDMDriveList As System.Windows.Forms.TextBox
    Friend WithEvents PrintScreen As System.Windows.Forms.CheckBox
    Friend WithEvents CPM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents KBTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MouseTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents SLRText As System.Windows.Forms.CheckBox
    Friend WithEvents SLRMouse As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapCaching As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapLocation As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapLocationFolder As System.Windows.Forms.Label
    Friend WithEvents BitmapCacheSizeNew As System.Windows.Forms.CheckBox
    Friend WithEvents BitmapCacheSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
