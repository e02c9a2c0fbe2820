Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabCtrl = New System.Windows.Forms.TabControl
        Me.tabBasic = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtHDMOD1Messages = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_SWUpdate = New System.Windows.Forms.Button
        Me.cmdMainStartMonitorTimer_38400 = New System.Windows.Forms.Button
        Me.cmdMainStartMonitorTimer = New System.Windows.Forms.Button
        Me.cmdMainCloseLogForm = New System.Windows.Forms.Button
        Me.cmdMainOpenLogForm = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Reboot_Update = New System.Windows.Forms.Button
        Me.cmdHDMOD1_GetAll = New System.Windows.Forms.Button
        Me.cmdHDMOD1_FactorySettings = New System.Windows.Forms.Button
        Me.gbxHDMOD1_SYS = New System.Windows.Forms.GroupBox
        Me.txtMainMonitorCounter = New System.Windows.Forms.TextBox
        Me.txtMainMonitorErrorCounter = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_ApplySYS = New System.Windows.Forms.Button
        Me.txtHDMOD1SerialNo = New System.Windows.Forms.TextBox
        Me.lblHDMOD1SerialNo = New System.Windows.Forms.Label
        Me.txtHDMOD1Model = New System.Windows.Forms.TextBox
        Me.Label281 = New System.Windows.Forms.Label
        Me.txtHDMOD1SysStatus = New System.Windows.Forms.TextBox
        Me.lblHDMOD1SysStatus = New System.Windows.Forms.Label
        Me.txtHDMOD1HWVer = New System.Windows.Forms.TextBox
        Me.Label263 = New System.Windows.Forms.Label
        Me.txtHDMOD1SWVer = New System.Windows.Forms.TextBox
        Me.lblHDMOD1SWVer = New System.Windows.Forms.Label
        Me.txtHDMOD1FWVer = New System.Windows.Forms.TextBox
        Me.lblHDMOD1FWVer = New System.Windows.Forms.Label
        Me.cmdHDMOD1_GetSYS = New System.Windows.Forms.Button
        Me.gbxHDMOD1_MUX = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblHDMOD1NETName = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbHDMOD1LCNProvider = New System.Windows.Forms.ComboBox
        Me.lblHDMOD1NETNameComments = New System.Windows.Forms.Label
        Me.cmbHDMOD1LCNEn = New System.Windows.Forms.ComboBox
        Me.Label280 = New System.Windows.Forms.Label
        Me.txtHDMOD1AudioPID = New System.Windows.Forms.TextBox
        Me.lblHDMOD1AudioPID = New System.Windows.Forms.Label
        Me.txtHDMOD1VideoPID = New System.Windows.Forms.TextBox
        Me.lblHDMOD1ServiceName = New System.Windows.Forms.Label
        Me.txtHDMOD1ServiceName = New System.Windows.Forms.TextBox
        Me.lblHDMOD1VideoPID = New System.Windows.Forms.Label
        Me.txtHDMOD1PMTPID = New System.Windows.Forms.TextBox
        Me.lblHDMOD1PMTPID = New System.Windows.Forms.Label
        Me.txtHDMOD1LCN = New System.Windows.Forms.TextBox
        Me.txtHDMOD1NETName = New System.Windows.Forms.TextBox
        Me.Label271 = New System.Windows.Forms.Label
        Me.Label269 = New System.Windows.Forms.Label
        Me.txtHDMOD1ServiceID = New System.Windows.Forms.TextBox
        Me.txtHDMOD1OTSID = New System.Windows.Forms.TextBox
        Me.Label273 = New System.Windows.Forms.Label
        Me.Label268 = New System.Windows.Forms.Label
        Me.txtHDMOD1ProviderName = New System.Windows.Forms.TextBox
        Me.txtHDMOD1NID = New System.Windows.Forms.TextBox
        Me.txtHDMOD1ONID = New System.Windows.Forms.TextBox
        Me.Label264 = New System.Windows.Forms.Label
        Me.cmdHDMOD1_GetTS = New System.Windows.Forms.Button
        Me.cmdHDMOD1_ApplyTS = New System.Windows.Forms.Button
        Me.gbxHDMOD1_ENC = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbHDMOD1AudioMode = New System.Windows.Forms.ComboBox
        Me.lblHDMOD1HDCPNote = New System.Windows.Forms.Label
        Me.lblHDMOD1HDCPMode = New System.Windows.Forms.Label
        Me.cmbHDMOD1HDCPMode = New System.Windows.Forms.ComboBox
        Me.Label277 = New System.Windows.Forms.Label
        Me.cmbHDMOD1MaxVideoBR = New System.Windows.Forms.ComboBox
        Me.Label265 = New System.Windows.Forms.Label
        Me.cmbHDMOD1ENCMode = New System.Windows.Forms.ComboBox
        Me.Label259 = New System.Windows.Forms.Label
        Me.cmbHDMOD1AspectRatio = New System.Windows.Forms.ComboBox
        Me.Label256 = New System.Windows.Forms.Label
        Me.cmbHDMOD1AudioGain = New System.Windows.Forms.ComboBox
        Me.Label257 = New System.Windows.Forms.Label
        Me.cmbHDMOD1AudioBR = New System.Windows.Forms.ComboBox
        Me.lblHDMOD1Source = New System.Windows.Forms.Label
        Me.Label261 = New System.Windows.Forms.Label
        Me.cmbHDMOD1Source = New System.Windows.Forms.ComboBox
        Me.cmbHDMOD1AvrVideoBR = New System.Windows.Forms.ComboBox
        Me.cmdHDMOD1_GetMedia = New System.Windows.Forms.Button
        Me.cmdHDMOD1_ApplyMedia = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Reboot_Defaults = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Reset = New System.Windows.Forms.Button
        Me.gbxHDMOD1_Tx = New System.Windows.Forms.GroupBox
        Me.lblHDMOD1TxNotes = New System.Windows.Forms.Label
        Me.Label279 = New System.Windows.Forms.Label
        Me.cmbHDMOD1Bandwidth = New System.Windows.Forms.ComboBox
        Me.lblHDMOD1Gain = New System.Windows.Forms.Label
        Me.Label250 = New System.Windows.Forms.Label
        Me.Label251 = New System.Windows.Forms.Label
        Me.Label252 = New System.Windows.Forms.Label
        Me.Label253 = New System.Windows.Forms.Label
        Me.cmbHDMOD1Gain = New System.Windows.Forms.ComboBox
        Me.cmbHDMOD1CodeRate = New System.Windows.Forms.ComboBox
        Me.cmbHDMOD1Mode = New System.Windows.Forms.ComboBox
        Me.cmbHDMOD1Modulation = New System.Windows.Forms.ComboBox
        Me.cmbHDMOD1GuardInterval = New System.Windows.Forms.ComboBox
        Me.Label249 = New System.Windows.Forms.Label
        Me.txtHDMOD1TxFrequency = New System.Windows.Forms.TextBox
        Me.Label248 = New System.Windows.Forms.Label
        Me.cmbHDMOD1TxChannel = New System.Windows.Forms.ComboBox
        Me.cmdHDMOD1_GetTx = New System.Windows.Forms.Button
        Me.cmdHDMOD1_ApplyTx = New System.Windows.Forms.Button
        Me.tabAbout = New System.Windows.Forms.TabPage
        Me.gbxCalibrate = New System.Windows.Forms.GroupBox
        Me.cmdHDMOD1_Upload_Table_x = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_7 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_6 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_5 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_4 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_3 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_2 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Upload_Table_1 = New System.Windows.Forms.Button
        Me.cmdHDMOD1_Cx_Get = New System.Windows.Forms.Button
        Me.cmdHDMOD1_COFDMMode = New System.Windows.Forms.Button
        Me.cmdHDMOD1_SineMode = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C2_Get = New System.Windows.Forms.Button
        Me.txtHDMOD1CalibrRegValue = New System.Windows.Forms.TextBox
        Me.txtHDMOD1CalibrRegAddress = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdHDMOD1CalibrRegWrite = New System.Windows.Forms.Button
        Me.cmdHDMOD1CalibrRegRead = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C3_Get = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_I_Down = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C3_Apply = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_I_Up = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbHDMOD1_DC_Step = New System.Windows.Forms.ComboBox
        Me.txtHDMOD1_C3 = New System.Windows.Forms.TextBox
        Me.txtHDMOD1_DC_I = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_C3_Up = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmdHDMOD1_C3_Down = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_I_Apply = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_I_Get = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C2_Apply = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtHDMOD1_C2 = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_DC_Q_Down = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C2_Up = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_Q_Up = New System.Windows.Forms.Button
        Me.cmdHDMOD1_C2_Down = New System.Windows.Forms.Button
        Me.txtHDMOD1_DC_Q = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_C1_Get = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdHDMOD1_C1_Apply = New System.Windows.Forms.Button
        Me.cmdHDMOD1_DC_Q_Apply = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmdHDMOD1_DC_Q_Get = New System.Windows.Forms.Button
        Me.txtHDMOD1_C1 = New System.Windows.Forms.TextBox
        Me.cmdHDMOD1_C1_Down = New System.Windows.Forms.Button
        Me.cmbHDMOD1_Cx_Step = New System.Windows.Forms.ComboBox
        Me.cmdHDMOD1_C1_Up = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblHDMOD1GUIVersion = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblAboutModel3 = New System.Windows.Forms.Label
        Me.lblAboutModel2 = New System.Windows.Forms.Label
        Me.lblAboutComments = New System.Windows.Forms.Label
        Me.lblAboutModel1 = New System.Windows.Forms.Label
        Me.lblMainMSG = New System.Windows.Forms.Label
        Me.lblMainCurrentTask = New System.Windows.Forms.Label
        Me.lblMainAdapterStatus = New System.Windows.Forms.Label
        Me.picboxLogo1 = New System.Windows.Forms.PictureBox
        Me.lblMainComPort = New System.Windows.Forms.Label
        Me.cmbMainComPort = New System.Windows.Forms.ComboBox
        Me.cmdMainConnect = New System.Windows.Forms.Button
        Me.cmdMainDisconnect = New System.Windows.Forms.Button
        Me.picboxLogo2 = New System.Windows.Forms.PictureBox
        Me.picboxLogo3 = New System.Windows.Forms.PictureBox
        Me.picboxLogo4 = New System.Windows.Forms.PictureBox
        Me.lblHDMOD1_LeftLabel = New System.Windows.Forms.Label
        Me.picboxLogo5 = New System.Windows.Forms.PictureBox
        Me.picboxLogo6 = New System.Windows.Forms.PictureBox
        Me.picboxLogo7 = New System.Windows.Forms.PictureBox
        Me.picboxLogo8 = New System.Windows.Forms.PictureBox
        Me.picboxLogo9 = New System.Windows.Forms.PictureBox
        Me.picboxLogo10 = New System.Windows.Forms.PictureBox
        Me.picboxLogo11 = New System.Windows.Forms.PictureBox
        Me.TabCtrl.SuspendLayout()
        Me.tabBasic.SuspendLayout()
        Me.gbxHDMOD1_SYS.SuspendLayout()
        Me.gbxHDMOD1_MUX.SuspendLayout()
        Me.gbxHDMOD1_ENC.SuspendLayout()
        Me.gbxHDMOD1_Tx.SuspendLayout()
        Me.tabAbout.SuspendLayout()
        Me.gbxCalibrate.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picboxLogo11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabCtrl
        '
        Me.TabCtrl.Controls.Add(Me.tabBasic)
        Me.TabCtrl.Controls.Add(Me.tabAbout)
        Me.TabCtrl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.TabCtrl.Location = New System.Drawing.Point(172, 4)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.SelectedIndex = 0
        Me.TabCtrl.Size = New System.Drawing.Size(908, 596)
        Me.TabCtrl.TabIndex = 0
        '
        'tabBasic
        '
        Me.tabBasic.Controls.Add(Me.Label1)
        Me.tabBasic.Controls.Add(Me.txtHDMOD1Messages)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_SWUpdate)
        Me.tabBasic.Controls.Add(Me.cmdMainStartMonitorTimer_38400)
        Me.tabBasic.Controls.Add(Me.cmdMainStartMonitorTimer)
        Me.tabBasic.Controls.Add(Me.cmdMainCloseLogForm)
        Me.tabBasic.Controls.Add(Me.cmdMainOpenLogForm)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_Reboot_Update)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_GetAll)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_FactorySettings)
        Me.tabBasic.Controls.Add(Me.gbxHDMOD1_SYS)
        Me.tabBasic.Controls.Add(Me.gbxHDMOD1_MUX)
        Me.tabBasic.Controls.Add(Me.gbxHDMOD1_ENC)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_Reboot_Defaults)
        Me.tabBasic.Controls.Add(Me.cmdHDMOD1_Reset)
        Me.tabBasic.Controls.Add(Me.gbxHDMOD1_Tx)
        Me.tabBasic.Location = New System.Drawing.Point(4, 25)
        Me.tabBasic.Name = "tabBasic"
        Me.tabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasic.Size = New System.Drawing.Size(900, 567)
        Me.tabBasic.TabIndex = 17
        Me.tabBasic.Text = "Model"
        Me.tabBasic.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(728, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(168, 20)
        Me.Label1.TabIndex = 377
        Me.Label1.Text = "Notes Board"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1Messages
        '
        Me.txtHDMOD1Messages.AcceptsReturn = True
        Me.txtHDMOD1Messages.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1Messages.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1Messages.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1Messages.ForeColor = System.Drawing.Color.DarkRed
        Me.txtHDMOD1Messages.Location = New System.Drawing.Point(728, 36)
        Me.txtHDMOD1Messages.MaxLength = 0
        Me.txtHDMOD1Messages.Multiline = True
        Me.txtHDMOD1Messages.Name = "txtHDMOD1Messages"
        Me.txtHDMOD1Messages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1Messages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHDMOD1Messages.Size = New System.Drawing.Size(168, 352)
        Me.txtHDMOD1Messages.TabIndex = 376
        Me.txtHDMOD1Messages.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHDMOD1_SWUpdate
        '
        Me.cmdHDMOD1_SWUpdate.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_SWUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_SWUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_SWUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_SWUpdate.Location = New System.Drawing.Point(732, 488)
        Me.cmdHDMOD1_SWUpdate.Name = "cmdHDMOD1_SWUpdate"
        Me.cmdHDMOD1_SWUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_SWUpdate.Size = New System.Drawing.Size(160, 24)
        Me.cmdHDMOD1_SWUpdate.TabIndex = 375
        Me.cmdHDMOD1_SWUpdate.Text = "SW Update"
        Me.cmdHDMOD1_SWUpdate.UseVisualStyleBackColor = False
        '
        'cmdMainStartMonitorTimer_38400
        '
        Me.cmdMainStartMonitorTimer_38400.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainStartMonitorTimer_38400.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainStartMonitorTimer_38400.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainStartMonitorTimer_38400.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainStartMonitorTimer_38400.Location = New System.Drawing.Point(812, 392)
        Me.cmdMainStartMonitorTimer_38400.Name = "cmdMainStartMonitorTimer_38400"
        Me.cmdMainStartMonitorTimer_38400.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainStartMonitorTimer_38400.Size = New System.Drawing.Size(80, 24)
        Me.cmdMainStartMonitorTimer_38400.TabIndex = 374
        Me.cmdMainStartMonitorTimer_38400.Text = "Mon 38.4"
        Me.cmdMainStartMonitorTimer_38400.UseVisualStyleBackColor = False
        Me.cmdMainStartMonitorTimer_38400.Visible = False
        '
        'cmdMainStartMonitorTimer
        '
        Me.cmdMainStartMonitorTimer.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainStartMonitorTimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainStartMonitorTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainStartMonitorTimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainStartMonitorTimer.Location = New System.Drawing.Point(732, 392)
        Me.cmdMainStartMonitorTimer.Name = "cmdMainStartMonitorTimer"
        Me.cmdMainStartMonitorTimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainStartMonitorTimer.Size = New System.Drawing.Size(80, 24)
        Me.cmdMainStartMonitorTimer.TabIndex = 373
        Me.cmdMainStartMonitorTimer.Text = "Mon Full"
        Me.cmdMainStartMonitorTimer.UseVisualStyleBackColor = False
        Me.cmdMainStartMonitorTimer.Visible = False
        '
        'cmdMainCloseLogForm
        '
        Me.cmdMainCloseLogForm.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainCloseLogForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainCloseLogForm.Enabled = False
        Me.cmdMainCloseLogForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainCloseLogForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainCloseLogForm.Location = New System.Drawing.Point(812, 416)
        Me.cmdMainCloseLogForm.Name = "cmdMainCloseLogForm"
        Me.cmdMainCloseLogForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainCloseLogForm.Size = New System.Drawing.Size(80, 24)
        Me.cmdMainCloseLogForm.TabIndex = 372
        Me.cmdMainCloseLogForm.Text = "Close Log Form"
        Me.cmdMainCloseLogForm.UseVisualStyleBackColor = False
        Me.cmdMainCloseLogForm.Visible = False
        '
        'cmdMainOpenLogForm
        '
        Me.cmdMainOpenLogForm.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainOpenLogForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainOpenLogForm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainOpenLogForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainOpenLogForm.Location = New System.Drawing.Point(732, 416)
        Me.cmdMainOpenLogForm.Name = "cmdMainOpenLogForm"
        Me.cmdMainOpenLogForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainOpenLogForm.Size = New System.Drawing.Size(80, 24)
        Me.cmdMainOpenLogForm.TabIndex = 371
        Me.cmdMainOpenLogForm.Text = "Open Logs"
        Me.cmdMainOpenLogForm.UseVisualStyleBackColor = False
        Me.cmdMainOpenLogForm.Visible = False
        '
        'cmdHDMOD1_Reboot_Update
        '
        Me.cmdHDMOD1_Reboot_Update.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Reboot_Update.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Reboot_Update.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Reboot_Update.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Reboot_Update.Location = New System.Drawing.Point(732, 464)
        Me.cmdHDMOD1_Reboot_Update.Name = "cmdHDMOD1_Reboot_Update"
        Me.cmdHDMOD1_Reboot_Update.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Reboot_Update.Size = New System.Drawing.Size(160, 24)
        Me.cmdHDMOD1_Reboot_Update.TabIndex = 241
        Me.cmdHDMOD1_Reboot_Update.Text = "Reboot Update"
        Me.cmdHDMOD1_Reboot_Update.UseVisualStyleBackColor = False
        Me.cmdHDMOD1_Reboot_Update.Visible = False
        '
        'cmdHDMOD1_GetAll
        '
        Me.cmdHDMOD1_GetAll.BackColor = System.Drawing.Color.DarkTurquoise
        Me.cmdHDMOD1_GetAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_GetAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_GetAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_GetAll.Location = New System.Drawing.Point(16, 536)
        Me.cmdHDMOD1_GetAll.Name = "cmdHDMOD1_GetAll"
        Me.cmdHDMOD1_GetAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_GetAll.Size = New System.Drawing.Size(704, 24)
        Me.cmdHDMOD1_GetAll.TabIndex = 239
        Me.cmdHDMOD1_GetAll.Text = "Get All Parameters"
        Me.cmdHDMOD1_GetAll.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_FactorySettings
        '
        Me.cmdHDMOD1_FactorySettings.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_FactorySettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_FactorySettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_FactorySettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_FactorySettings.Location = New System.Drawing.Point(732, 512)
        Me.cmdHDMOD1_FactorySettings.Name = "cmdHDMOD1_FactorySettings"
        Me.cmdHDMOD1_FactorySettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_FactorySettings.Size = New System.Drawing.Size(160, 24)
        Me.cmdHDMOD1_FactorySettings.TabIndex = 240
        Me.cmdHDMOD1_FactorySettings.Text = "Factory Defaults"
        Me.cmdHDMOD1_FactorySettings.UseVisualStyleBackColor = False
        '
        'gbxHDMOD1_SYS
        '
        Me.gbxHDMOD1_SYS.BackColor = System.Drawing.SystemColors.Control
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtMainMonitorCounter)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtMainMonitorErrorCounter)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.cmdHDMOD1_ApplySYS)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1SerialNo)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.lblHDMOD1SerialNo)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1Model)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.Label281)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1SysStatus)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.lblHDMOD1SysStatus)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1HWVer)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.Label263)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1SWVer)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.lblHDMOD1SWVer)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.txtHDMOD1FWVer)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.lblHDMOD1FWVer)
        Me.gbxHDMOD1_SYS.Controls.Add(Me.cmdHDMOD1_GetSYS)
        Me.gbxHDMOD1_SYS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxHDMOD1_SYS.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.gbxHDMOD1_SYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxHDMOD1_SYS.Location = New System.Drawing.Point(608, 16)
        Me.gbxHDMOD1_SYS.Name = "gbxHDMOD1_SYS"
        Me.gbxHDMOD1_SYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxHDMOD1_SYS.Size = New System.Drawing.Size(112, 520)
        Me.gbxHDMOD1_SYS.TabIndex = 238
        Me.gbxHDMOD1_SYS.TabStop = False
        Me.gbxHDMOD1_SYS.Text = "System"
        '
        'txtMainMonitorCounter
        '
        Me.txtMainMonitorCounter.AcceptsReturn = True
        Me.txtMainMonitorCounter.BackColor = System.Drawing.SystemColors.Window
        Me.txtMainMonitorCounter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMainMonitorCounter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtMainMonitorCounter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMainMonitorCounter.Location = New System.Drawing.Point(8, 376)
        Me.txtMainMonitorCounter.MaxLength = 0
        Me.txtMainMonitorCounter.Name = "txtMainMonitorCounter"
        Me.txtMainMonitorCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMainMonitorCounter.Size = New System.Drawing.Size(44, 21)
        Me.txtMainMonitorCounter.TabIndex = 368
        Me.txtMainMonitorCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMainMonitorErrorCounter
        '
        Me.txtMainMonitorErrorCounter.AcceptsReturn = True
        Me.txtMainMonitorErrorCounter.BackColor = System.Drawing.SystemColors.Window
        Me.txtMainMonitorErrorCounter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMainMonitorErrorCounter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtMainMonitorErrorCounter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMainMonitorErrorCounter.Location = New System.Drawing.Point(60, 376)
        Me.txtMainMonitorErrorCounter.MaxLength = 0
        Me.txtMainMonitorErrorCounter.Name = "txtMainMonitorErrorCounter"
        Me.txtMainMonitorErrorCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMainMonitorErrorCounter.Size = New System.Drawing.Size(44, 21)
        Me.txtMainMonitorErrorCounter.TabIndex = 367
        Me.txtMainMonitorErrorCounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHDMOD1_ApplySYS
        '
        Me.cmdHDMOD1_ApplySYS.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_ApplySYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_ApplySYS.Enabled = False
        Me.cmdHDMOD1_ApplySYS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_ApplySYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_ApplySYS.Location = New System.Drawing.Point(8, 488)
        Me.cmdHDMOD1_ApplySYS.Name = "cmdHDMOD1_ApplySYS"
        Me.cmdHDMOD1_ApplySYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_ApplySYS.Size = New System.Drawing.Size(96, 24)
        Me.cmdHDMOD1_ApplySYS.TabIndex = 366
        Me.cmdHDMOD1_ApplySYS.Text = "Apply"
        Me.cmdHDMOD1_ApplySYS.UseVisualStyleBackColor = False
        '
        'txtHDMOD1SerialNo
        '
        Me.txtHDMOD1SerialNo.AcceptsReturn = True
        Me.txtHDMOD1SerialNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1SerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1SerialNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1SerialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1SerialNo.Location = New System.Drawing.Point(8, 192)
        Me.txtHDMOD1SerialNo.MaxLength = 0
        Me.txtHDMOD1SerialNo.Name = "txtHDMOD1SerialNo"
        Me.txtHDMOD1SerialNo.ReadOnly = True
        Me.txtHDMOD1SerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1SerialNo.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1SerialNo.TabIndex = 365
        Me.txtHDMOD1SerialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHDMOD1SerialNo
        '
        Me.lblHDMOD1SerialNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1SerialNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1SerialNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1SerialNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1SerialNo.Location = New System.Drawing.Point(8, 172)
        Me.lblHDMOD1SerialNo.Name = "lblHDMOD1SerialNo"
        Me.lblHDMOD1SerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1SerialNo.Size = New System.Drawing.Size(96, 20)
        Me.lblHDMOD1SerialNo.TabIndex = 364
        Me.lblHDMOD1SerialNo.Text = "LOT Number"
        Me.lblHDMOD1SerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1Model
        '
        Me.txtHDMOD1Model.AcceptsReturn = True
        Me.txtHDMOD1Model.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1Model.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1Model.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1Model.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1Model.Location = New System.Drawing.Point(8, 240)
        Me.txtHDMOD1Model.MaxLength = 0
        Me.txtHDMOD1Model.Name = "txtHDMOD1Model"
        Me.txtHDMOD1Model.ReadOnly = True
        Me.txtHDMOD1Model.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1Model.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1Model.TabIndex = 363
        Me.txtHDMOD1Model.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHDMOD1Model.Visible = False
        '
        'Label281
        '
        Me.Label281.BackColor = System.Drawing.SystemColors.Control
        Me.Label281.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label281.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label281.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label281.Location = New System.Drawing.Point(8, 220)
        Me.Label281.Name = "Label281"
        Me.Label281.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label281.Size = New System.Drawing.Size(96, 20)
        Me.Label281.TabIndex = 362
        Me.Label281.Text = "Model"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label281.Visible = False
        '
        'txtHDMOD1SysStatus
        '
        Me.txtHDMOD1SysStatus.AcceptsReturn = True
        Me.txtHDMOD1SysStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1SysStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1SysStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1SysStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1SysStatus.Location = New System.Drawing.Point(8, 48)
        Me.txtHDMOD1SysStatus.MaxLength = 0
        Me.txtHDMOD1SysStatus.Name = "txtHDMOD1SysStatus"
        Me.txtHDMOD1SysStatus.ReadOnly = True
        Me.txtHDMOD1SysStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1SysStatus.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1SysStatus.TabIndex = 361
        Me.txtHDMOD1SysStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHDMOD1SysStatus
        '
        Me.lblHDMOD1SysStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1SysStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1SysStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1SysStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1SysStatus.Location = New System.Drawing.Point(8, 28)
        Me.lblHDMOD1SysStatus.Name = "lblHDMOD1SysStatus"
        Me.lblHDMOD1SysStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1SysStatus.Size = New System.Drawing.Size(96, 20)
        Me.lblHDMOD1SysStatus.TabIndex = 360
        Me.lblHDMOD1SysStatus.Text = "Status"
        Me.lblHDMOD1SysStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1HWVer
        '
        Me.txtHDMOD1HWVer.AcceptsReturn = True
        Me.txtHDMOD1HWVer.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1HWVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1HWVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1HWVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1HWVer.Location = New System.Drawing.Point(8, 288)
        Me.txtHDMOD1HWVer.MaxLength = 0
        Me.txtHDMOD1HWVer.Name = "txtHDMOD1HWVer"
        Me.txtHDMOD1HWVer.ReadOnly = True
        Me.txtHDMOD1HWVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1HWVer.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1HWVer.TabIndex = 359
        Me.txtHDMOD1HWVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHDMOD1HWVer.Visible = False
        '
        'Label263
        '
        Me.Label263.BackColor = System.Drawing.SystemColors.Control
        Me.Label263.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label263.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label263.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label263.Location = New System.Drawing.Point(8, 268)
        Me.Label263.Name = "Label263"
        Me.Label263.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label263.Size = New System.Drawing.Size(96, 20)
        Me.Label263.TabIndex = 358
        Me.Label263.Text = "HW Version"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label263.Visible = False
        '
        'txtHDMOD1SWVer
        '
        Me.txtHDMOD1SWVer.AcceptsReturn = True
        Me.txtHDMOD1SWVer.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1SWVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1SWVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1SWVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1SWVer.Location = New System.Drawing.Point(8, 144)
        Me.txtHDMOD1SWVer.MaxLength = 0
        Me.txtHDMOD1SWVer.Name = "txtHDMOD1SWVer"
        Me.txtHDMOD1SWVer.ReadOnly = True
        Me.txtHDMOD1SWVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1SWVer.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1SWVer.TabIndex = 357
        Me.txtHDMOD1SWVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHDMOD1SWVer
        '
        Me.lblHDMOD1SWVer.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1SWVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1SWVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1SWVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1SWVer.Location = New System.Drawing.Point(8, 124)
        Me.lblHDMOD1SWVer.Name = "lblHDMOD1SWVer"
        Me.lblHDMOD1SWVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1SWVer.Size = New System.Drawing.Size(96, 20)
        Me.lblHDMOD1SWVer.TabIndex = 356
        Me.lblHDMOD1SWVer.Text = "SW Version"
        Me.lblHDMOD1SWVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1FWVer
        '
        Me.txtHDMOD1FWVer.AcceptsReturn = True
        Me.txtHDMOD1FWVer.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1FWVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1FWVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1FWVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1FWVer.Location = New System.Drawing.Point(8, 96)
        Me.txtHDMOD1FWVer.MaxLength = 0
        Me.txtHDMOD1FWVer.Name = "txtHDMOD1FWVer"
        Me.txtHDMOD1FWVer.ReadOnly = True
        Me.txtHDMOD1FWVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1FWVer.Size = New System.Drawing.Size(96, 21)
        Me.txtHDMOD1FWVer.TabIndex = 355
        Me.txtHDMOD1FWVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHDMOD1FWVer
        '
        Me.lblHDMOD1FWVer.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1FWVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1FWVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1FWVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1FWVer.Location = New System.Drawing.Point(8, 76)
        Me.lblHDMOD1FWVer.Name = "lblHDMOD1FWVer"
        Me.lblHDMOD1FWVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1FWVer.Size = New System.Drawing.Size(96, 20)
        Me.lblHDMOD1FWVer.TabIndex = 354
        Me.lblHDMOD1FWVer.Text = "FW Version"
        Me.lblHDMOD1FWVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHDMOD1_GetSYS
        '
        Me.cmdHDMOD1_GetSYS.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_GetSYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_GetSYS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_GetSYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_GetSYS.Location = New System.Drawing.Point(8, 464)
        Me.cmdHDMOD1_GetSYS.Name = "cmdHDMOD1_GetSYS"
        Me.cmdHDMOD1_GetSYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_GetSYS.Size = New System.Drawing.Size(96, 24)
        Me.cmdHDMOD1_GetSYS.TabIndex = 191
        Me.cmdHDMOD1_GetSYS.Text = "Get"
        Me.cmdHDMOD1_GetSYS.UseVisualStyleBackColor = False
        '
        'gbxHDMOD1_MUX
        '
        Me.gbxHDMOD1_MUX.BackColor = System.Drawing.SystemColors.Control
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label14)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1NETName)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label10)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label9)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label6)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label4)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label8)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label5)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.cmbHDMOD1LCNProvider)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1NETNameComments)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.cmbHDMOD1LCNEn)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label280)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1AudioPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1AudioPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1VideoPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1ServiceName)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1ServiceName)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1VideoPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1PMTPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.lblHDMOD1PMTPID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1LCN)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1NETName)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label271)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label269)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1ServiceID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1OTSID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label273)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label268)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1ProviderName)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1NID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.txtHDMOD1ONID)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.Label264)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.cmdHDMOD1_GetTS)
        Me.gbxHDMOD1_MUX.Controls.Add(Me.cmdHDMOD1_ApplyTS)
        Me.gbxHDMOD1_MUX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxHDMOD1_MUX.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.gbxHDMOD1_MUX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxHDMOD1_MUX.Location = New System.Drawing.Point(288, 16)
        Me.gbxHDMOD1_MUX.Name = "gbxHDMOD1_MUX"
        Me.gbxHDMOD1_MUX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxHDMOD1_MUX.Size = New System.Drawing.Size(304, 520)
        Me.gbxHDMOD1_MUX.TabIndex = 237
        Me.gbxHDMOD1_MUX.TabStop = False
        Me.gbxHDMOD1_MUX.Text = "Multiplexer Settings"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(224, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.TabIndex = 384
        Me.Label14.Text = "ID"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHDMOD1NETName
        '
        Me.lblHDMOD1NETName.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1NETName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1NETName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1NETName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1NETName.Location = New System.Drawing.Point(88, 32)
        Me.lblHDMOD1NETName.Name = "lblHDMOD1NETName"
        Me.lblHDMOD1NETName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1NETName.Size = New System.Drawing.Size(128, 20)
        Me.lblHDMOD1NETName.TabIndex = 383
        Me.lblHDMOD1NETName.Text = "Name"
        Me.lblHDMOD1NETName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(176, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 381
        Me.Label10.Text = "(1 ~ 65535)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(224, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 20)
        Me.Label9.TabIndex = 380
        Me.Label9.Text = "(1 ~ 65535)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(208, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 379
        Me.Label6.Text = "(31 ~ 8100)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(110, 276)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(88, 20)
        Me.Label4.TabIndex = 378
        Me.Label4.Text = "(31 ~ 8100)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(176, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 377
        Me.Label8.Text = "(1 ~ 65535)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 276)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 374
        Me.Label5.Text = "(31 ~ 8100)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHDMOD1LCNProvider
        '
        Me.cmbHDMOD1LCNProvider.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1LCNProvider.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1LCNProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1LCNProvider.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1LCNProvider.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1LCNProvider.Items.AddRange(New Object() {"Disable", "Nordig", "ITC/UK", "EICTA/Europe", "New Zealand"})
        Me.cmbHDMOD1LCNProvider.Location = New System.Drawing.Point(184, 372)
        Me.cmbHDMOD1LCNProvider.Name = "cmbHDMOD1LCNProvider"
        Me.cmbHDMOD1LCNProvider.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1LCNProvider.Size = New System.Drawing.Size(112, 23)
        Me.cmbHDMOD1LCNProvider.TabIndex = 371
        '
        'lblHDMOD1NETNameComments
        '
        Me.lblHDMOD1NETNameComments.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1NETNameComments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1NETNameComments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1NETNameComments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1NETNameComments.Location = New System.Drawing.Point(88, 48)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region

  End Class
