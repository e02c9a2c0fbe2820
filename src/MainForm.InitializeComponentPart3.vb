Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Label250
        '
        Me.Label250.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label250.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label250.Location = New System.Drawing.Point(8, 284)
        Me.Label250.Name = "Label250"
        Me.Label250.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label250.Size = New System.Drawing.Size(100, 20)
        Me.Label250.TabIndex = 340
        Me.Label250.Text = "Code Rate"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label251
        '
        Me.Label251.BackColor = System.Drawing.SystemColors.Control
        Me.Label251.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label251.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label251.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label251.Location = New System.Drawing.Point(8, 236)
        Me.Label251.Name = "Label251"
        Me.Label251.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label251.Size = New System.Drawing.Size(100, 20)
        Me.Label251.TabIndex = 339
        Me.Label251.Text = "Guard Interval"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label252
        '
        Me.Label252.BackColor = System.Drawing.SystemColors.Control
        Me.Label252.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label252.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label252.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label252.Location = New System.Drawing.Point(8, 188)
        Me.Label252.Name = "Label252"
        Me.Label252.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label252.Size = New System.Drawing.Size(100, 20)
        Me.Label252.TabIndex = 338
        Me.Label252.Text = "Modulation"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label253
        '
        Me.Label253.BackColor = System.Drawing.SystemColors.Control
        Me.Label253.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label253.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label253.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label253.Location = New System.Drawing.Point(8, 140)
        Me.Label253.Name = "Label253"
        Me.Label253.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label253.Size = New System.Drawing.Size(100, 20)
        Me.Label253.TabIndex = 337
        Me.Label253.Text = "Constellation"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHDMOD1Gain
        '
        Me.cmbHDMOD1Gain.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1Gain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1Gain.Enabled = False
        Me.cmbHDMOD1Gain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1Gain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1Gain.Items.AddRange(New Object() {"-5", "-4", "-3", "-2", "-1", "0", "1", "2", "3", "4", "5"})
        Me.cmbHDMOD1Gain.Location = New System.Drawing.Point(60, 336)
        Me.cmbHDMOD1Gain.Name = "cmbHDMOD1Gain"
        Me.cmbHDMOD1Gain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1Gain.Size = New System.Drawing.Size(48, 23)
        Me.cmbHDMOD1Gain.TabIndex = 341
        '
        'cmbHDMOD1CodeRate
        '
        Me.cmbHDMOD1CodeRate.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1CodeRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1CodeRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1CodeRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1CodeRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1CodeRate.Items.AddRange(New Object() {"1/2", "2/3", "3/4", "5/6", "7/8"})
        Me.cmbHDMOD1CodeRate.Location = New System.Drawing.Point(8, 304)
        Me.cmbHDMOD1CodeRate.Name = "cmbHDMOD1CodeRate"
        Me.cmbHDMOD1CodeRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1CodeRate.Size = New System.Drawing.Size(100, 23)
        Me.cmbHDMOD1CodeRate.TabIndex = 336
        '
        'cmbHDMOD1Mode
        '
        Me.cmbHDMOD1Mode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1Mode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1Mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1Mode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1Mode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1Mode.Items.AddRange(New Object() {"2k", "4k", "8k"})
        Me.cmbHDMOD1Mode.Location = New System.Drawing.Point(8, 208)
        Me.cmbHDMOD1Mode.Name = "cmbHDMOD1Mode"
        Me.cmbHDMOD1Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1Mode.Size = New System.Drawing.Size(100, 23)
        Me.cmbHDMOD1Mode.TabIndex = 333
        '
        'cmbHDMOD1Modulation
        '
        Me.cmbHDMOD1Modulation.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1Modulation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1Modulation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1Modulation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1Modulation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1Modulation.Items.AddRange(New Object() {"QPSK", "QAM-16", "QAM-64"})
        Me.cmbHDMOD1Modulation.Location = New System.Drawing.Point(8, 160)
        Me.cmbHDMOD1Modulation.Name = "cmbHDMOD1Modulation"
        Me.cmbHDMOD1Modulation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1Modulation.Size = New System.Drawing.Size(100, 23)
        Me.cmbHDMOD1Modulation.TabIndex = 335
        '
        'cmbHDMOD1GuardInterval
        '
        Me.cmbHDMOD1GuardInterval.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1GuardInterval.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1GuardInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1GuardInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1GuardInterval.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1GuardInterval.Items.AddRange(New Object() {"1/4", "1/8", "1/16", "1/32"})
        Me.cmbHDMOD1GuardInterval.Location = New System.Drawing.Point(8, 256)
        Me.cmbHDMOD1GuardInterval.Name = "cmbHDMOD1GuardInterval"
        Me.cmbHDMOD1GuardInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1GuardInterval.Size = New System.Drawing.Size(100, 23)
        Me.cmbHDMOD1GuardInterval.TabIndex = 334
        '
        'Label249
        '
        Me.Label249.BackColor = System.Drawing.SystemColors.Control
        Me.Label249.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label249.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label249.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label249.Location = New System.Drawing.Point(64, 44)
        Me.Label249.Name = "Label249"
        Me.Label249.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label249.Size = New System.Drawing.Size(48, 20)
        Me.Label249.TabIndex = 331
        Me.Label249.Text = "MHz"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1TxFrequency
        '
        Me.txtHDMOD1TxFrequency.AcceptsReturn = True
        Me.txtHDMOD1TxFrequency.BackColor = System.Drawing.SystemColors.Control
        Me.txtHDMOD1TxFrequency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1TxFrequency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1TxFrequency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1TxFrequency.Location = New System.Drawing.Point(64, 64)
        Me.txtHDMOD1TxFrequency.MaxLength = 0
        Me.txtHDMOD1TxFrequency.Name = "txtHDMOD1TxFrequency"
        Me.txtHDMOD1TxFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1TxFrequency.Size = New System.Drawing.Size(48, 22)
        Me.txtHDMOD1TxFrequency.TabIndex = 330
        Me.txtHDMOD1TxFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label248
        '
        Me.Label248.BackColor = System.Drawing.SystemColors.Control
        Me.Label248.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label248.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label248.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label248.Location = New System.Drawing.Point(8, 44)
        Me.Label248.Name = "Label248"
        Me.Label248.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label248.Size = New System.Drawing.Size(56, 20)
        Me.Label248.TabIndex = 253
        Me.Label248.Text = "Channel"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHDMOD1TxChannel
        '
        Me.cmbHDMOD1TxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHDMOD1TxChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1TxChannel.FormattingEnabled = True
        Me.cmbHDMOD1TxChannel.Location = New System.Drawing.Point(8, 64)
        Me.cmbHDMOD1TxChannel.Name = "cmbHDMOD1TxChannel"
        Me.cmbHDMOD1TxChannel.Size = New System.Drawing.Size(56, 23)
        Me.cmbHDMOD1TxChannel.TabIndex = 254
        '
        'cmdHDMOD1_GetTx
        '
        Me.cmdHDMOD1_GetTx.BackColor = System.Drawing.Color.DodgerBlue
        Me.cmdHDMOD1_GetTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_GetTx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_GetTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_GetTx.Location = New System.Drawing.Point(8, 464)
        Me.cmdHDMOD1_GetTx.Name = "cmdHDMOD1_GetTx"
        Me.cmdHDMOD1_GetTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_GetTx.Size = New System.Drawing.Size(104, 24)
        Me.cmdHDMOD1_GetTx.TabIndex = 191
        Me.cmdHDMOD1_GetTx.Text = "Get"
        Me.cmdHDMOD1_GetTx.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_ApplyTx
        '
        Me.cmdHDMOD1_ApplyTx.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_ApplyTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_ApplyTx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_ApplyTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_ApplyTx.Location = New System.Drawing.Point(8, 488)
        Me.cmdHDMOD1_ApplyTx.Name = "cmdHDMOD1_ApplyTx"
        Me.cmdHDMOD1_ApplyTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_ApplyTx.Size = New System.Drawing.Size(104, 24)
        Me.cmdHDMOD1_ApplyTx.TabIndex = 219
        Me.cmdHDMOD1_ApplyTx.Text = "Apply"
        Me.cmdHDMOD1_ApplyTx.UseVisualStyleBackColor = False
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.gbxCalibrate)
        Me.tabAbout.Controls.Add(Me.PictureBox2)
        Me.tabAbout.Controls.Add(Me.PictureBox1)
        Me.tabAbout.Controls.Add(Me.lblHDMOD1GUIVersion)
        Me.tabAbout.Controls.Add(Me.Label13)
        Me.tabAbout.Controls.Add(Me.lblAboutModel3)
        Me.tabAbout.Controls.Add(Me.lblAboutModel2)
        Me.tabAbout.Controls.Add(Me.lblAboutComments)
        Me.tabAbout.Controls.Add(Me.lblAboutModel1)
        Me.tabAbout.Location = New System.Drawing.Point(4, 25)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Size = New System.Drawing.Size(900, 567)
        Me.tabAbout.TabIndex = 18
        Me.tabAbout.Text = "About"
        Me.tabAbout.UseVisualStyleBackColor = True
        '
        'gbxCalibrate
        '
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_x)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_7)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_6)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_5)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_4)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_3)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_2)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Upload_Table_1)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_Cx_Get)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_COFDMMode)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_SineMode)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C2_Get)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1CalibrRegValue)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1CalibrRegAddress)
        Me.gbxCalibrate.Controls.Add(Me.Label11)
        Me.gbxCalibrate.Controls.Add(Me.Label7)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1CalibrRegWrite)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1CalibrRegRead)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C3_Get)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_I_Down)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C3_Apply)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_I_Up)
        Me.gbxCalibrate.Controls.Add(Me.Label21)
        Me.gbxCalibrate.Controls.Add(Me.cmbHDMOD1_DC_Step)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1_C3)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1_DC_I)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C3_Up)
        Me.gbxCalibrate.Controls.Add(Me.Label15)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C3_Down)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_I_Apply)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_I_Get)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C2_Apply)
        Me.gbxCalibrate.Controls.Add(Me.Label16)
        Me.gbxCalibrate.Controls.Add(Me.Label19)
        Me.gbxCalibrate.Controls.Add(Me.Label17)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1_C2)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_Q_Down)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C2_Up)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_Q_Up)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C2_Down)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1_DC_Q)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C1_Get)
        Me.gbxCalibrate.Controls.Add(Me.Label18)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C1_Apply)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_Q_Apply)
        Me.gbxCalibrate.Controls.Add(Me.Label20)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_DC_Q_Get)
        Me.gbxCalibrate.Controls.Add(Me.txtHDMOD1_C1)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C1_Down)
        Me.gbxCalibrate.Controls.Add(Me.cmbHDMOD1_Cx_Step)
        Me.gbxCalibrate.Controls.Add(Me.cmdHDMOD1_C1_Up)
        Me.gbxCalibrate.Location = New System.Drawing.Point(4, 224)
        Me.gbxCalibrate.Name = "gbxCalibrate"
        Me.gbxCalibrate.Size = New System.Drawing.Size(892, 248)
        Me.gbxCalibrate.TabIndex = 436
        Me.gbxCalibrate.TabStop = False
        Me.gbxCalibrate.Text = "Calibrate"
        '
        'cmdHDMOD1_Upload_Table_x
        '
        Me.cmdHDMOD1_Upload_Table_x.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_x.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_x.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_x.Location = New System.Drawing.Point(728, 216)
        Me.cmdHDMOD1_Upload_Table_x.Name = "cmdHDMOD1_Upload_Table_x"
        Me.cmdHDMOD1_Upload_Table_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_x.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_x.TabIndex = 444
        Me.cmdHDMOD1_Upload_Table_x.Text = "Upload Table x"
        Me.cmdHDMOD1_Upload_Table_x.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_7
        '
        Me.cmdHDMOD1_Upload_Table_7.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_7.Location = New System.Drawing.Point(728, 192)
        Me.cmdHDMOD1_Upload_Table_7.Name = "cmdHDMOD1_Upload_Table_7"
        Me.cmdHDMOD1_Upload_Table_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_7.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_7.TabIndex = 443
        Me.cmdHDMOD1_Upload_Table_7.Text = "Upload Table 7"
        Me.cmdHDMOD1_Upload_Table_7.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_6
        '
        Me.cmdHDMOD1_Upload_Table_6.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_6.Location = New System.Drawing.Point(604, 216)
        Me.cmdHDMOD1_Upload_Table_6.Name = "cmdHDMOD1_Upload_Table_6"
        Me.cmdHDMOD1_Upload_Table_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_6.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_6.TabIndex = 442
        Me.cmdHDMOD1_Upload_Table_6.Text = "Upload Table 6"
        Me.cmdHDMOD1_Upload_Table_6.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_5
        '
        Me.cmdHDMOD1_Upload_Table_5.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_5.Location = New System.Drawing.Point(604, 192)
        Me.cmdHDMOD1_Upload_Table_5.Name = "cmdHDMOD1_Upload_Table_5"
        Me.cmdHDMOD1_Upload_Table_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_5.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_5.TabIndex = 441
        Me.cmdHDMOD1_Upload_Table_5.Text = "Upload Table 5"
        Me.cmdHDMOD1_Upload_Table_5.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_4
        '
        Me.cmdHDMOD1_Upload_Table_4.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_4.Location = New System.Drawing.Point(480, 216)
        Me.cmdHDMOD1_Upload_Table_4.Name = "cmdHDMOD1_Upload_Table_4"
        Me.cmdHDMOD1_Upload_Table_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_4.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_4.TabIndex = 440
        Me.cmdHDMOD1_Upload_Table_4.Text = "Upload Table 4"
        Me.cmdHDMOD1_Upload_Table_4.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_3
        '
        Me.cmdHDMOD1_Upload_Table_3.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_3.Location = New System.Drawing.Point(480, 192)
        Me.cmdHDMOD1_Upload_Table_3.Name = "cmdHDMOD1_Upload_Table_3"
        Me.cmdHDMOD1_Upload_Table_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_3.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_3.TabIndex = 439
        Me.cmdHDMOD1_Upload_Table_3.Text = "Upload Table 3"
        Me.cmdHDMOD1_Upload_Table_3.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_2
        '
        Me.cmdHDMOD1_Upload_Table_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdHDMOD1_Upload_Table_2.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_2.Location = New System.Drawing.Point(356, 216)
        Me.cmdHDMOD1_Upload_Table_2.Name = "cmdHDMOD1_Upload_Table_2"
        Me.cmdHDMOD1_Upload_Table_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_2.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_2.TabIndex = 438
        Me.cmdHDMOD1_Upload_Table_2.Text = "Upload Table 2"
        Me.cmdHDMOD1_Upload_Table_2.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Upload_Table_1
        '
        Me.cmdHDMOD1_Upload_Table_1.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Upload_Table_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Upload_Table_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Upload_Table_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Upload_Table_1.Location = New System.Drawing.Point(356, 192)
        Me.cmdHDMOD1_Upload_Table_1.Name = "cmdHDMOD1_Upload_Table_1"
        Me.cmdHDMOD1_Upload_Table_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Upload_Table_1.Size = New System.Drawing.Size(120, 24)
        Me.cmdHDMOD1_Upload_Table_1.TabIndex = 437
        Me.cmdHDMOD1_Upload_Table_1.Text = "Upload Table 1"
        Me.cmdHDMOD1_Upload_Table_1.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_Cx_Get
        '
        Me.cmdHDMOD1_Cx_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_Cx_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_Cx_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_Cx_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_Cx_Get.Location = New System.Drawing.Point(364, 152)
        Me.cmdHDMOD1_Cx_Get.Name = "cmdHDMOD1_Cx_Get"
        Me.cmdHDMOD1_Cx_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_Cx_Get.Size = New System.Drawing.Size(320, 24)
        Me.cmdHDMOD1_Cx_Get.TabIndex = 428
        Me.cmdHDMOD1_Cx_Get.Text = "Get All Cx parameters"
        Me.cmdHDMOD1_Cx_Get.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_COFDMMode
        '
        Me.cmdHDMOD1_COFDMMode.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_COFDMMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_COFDMMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_COFDMMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_COFDMMode.Location = New System.Drawing.Point(56, 216)
        Me.cmdHDMOD1_COFDMMode.Name = "cmdHDMOD1_COFDMMode"
        Me.cmdHDMOD1_COFDMMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_COFDMMode.Size = New System.Drawing.Size(296, 24)
        Me.cmdHDMOD1_COFDMMode.TabIndex = 406
        Me.cmdHDMOD1_COFDMMode.Text = "COFDM Mode"
        Me.cmdHDMOD1_COFDMMode.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_SineMode
        '
        Me.cmdHDMOD1_SineMode.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_SineMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_SineMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_SineMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_SineMode.Location = New System.Drawing.Point(56, 192)
        Me.cmdHDMOD1_SineMode.Name = "cmdHDMOD1_SineMode"
        Me.cmdHDMOD1_SineMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_SineMode.Size = New System.Drawing.Size(296, 24)
        Me.cmdHDMOD1_SineMode.TabIndex = 405
        Me.cmdHDMOD1_SineMode.Text = "Sine Tone Mode"
        Me.cmdHDMOD1_SineMode.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_C2_Get
        '
        Me.cmdHDMOD1_C2_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C2_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C2_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C2_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C2_Get.Location = New System.Drawing.Point(452, 80)
        Me.cmdHDMOD1_C2_Get.Name = "cmdHDMOD1_C2_Get"
        Me.cmdHDMOD1_C2_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C2_Get.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_C2_Get.TabIndex = 419
        Me.cmdHDMOD1_C2_Get.Text = "Get"
        Me.cmdHDMOD1_C2_Get.UseVisualStyleBackColor = False
        '
        'txtHDMOD1CalibrRegValue
        '
        Me.txtHDMOD1CalibrRegValue.AcceptsReturn = True
        Me.txtHDMOD1CalibrRegValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1CalibrRegValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1CalibrRegValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1CalibrRegValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1CalibrRegValue.Location = New System.Drawing.Point(768, 80)
        Me.txtHDMOD1CalibrRegValue.MaxLength = 0
        Me.txtHDMOD1CalibrRegValue.Name = "txtHDMOD1CalibrRegValue"
        Me.txtHDMOD1CalibrRegValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1CalibrRegValue.Size = New System.Drawing.Size(72, 21)
        Me.txtHDMOD1CalibrRegValue.TabIndex = 381
        Me.txtHDMOD1CalibrRegValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHDMOD1CalibrRegAddress
        '
        Me.txtHDMOD1CalibrRegAddress.AcceptsReturn = True
        Me.txtHDMOD1CalibrRegAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1CalibrRegAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1CalibrRegAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1CalibrRegAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1CalibrRegAddress.Location = New System.Drawing.Point(696, 80)
        Me.txtHDMOD1CalibrRegAddress.MaxLength = 0
        Me.txtHDMOD1CalibrRegAddress.Name = "txtHDMOD1CalibrRegAddress"
        Me.txtHDMOD1CalibrRegAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1CalibrRegAddress.Size = New System.Drawing.Size(64, 21)
        Me.txtHDMOD1CalibrRegAddress.TabIndex = 382
        Me.txtHDMOD1CalibrRegAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(696, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 383
        Me.Label11.Text = "Register"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(768, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 384
        Me.Label7.Text = "Value"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHDMOD1CalibrRegWrite
        '
        Me.cmdHDMOD1CalibrRegWrite.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1CalibrRegWrite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1CalibrRegWrite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1CalibrRegWrite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1CalibrRegWrite.Location = New System.Drawing.Point(696, 128)
        Me.cmdHDMOD1CalibrRegWrite.Name = "cmdHDMOD1CalibrRegWrite"
        Me.cmdHDMOD1CalibrRegWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1CalibrRegWrite.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1CalibrRegWrite.TabIndex = 386
        Me.cmdHDMOD1CalibrRegWrite.Text = "Apply"
        Me.cmdHDMOD1CalibrRegWrite.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1CalibrRegRead
        '
        Me.cmdHDMOD1CalibrRegRead.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1CalibrRegRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1CalibrRegRead.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1CalibrRegRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1CalibrRegRead.Location = New System.Drawing.Point(696, 104)
        Me.cmdHDMOD1CalibrRegRead.Name = "cmdHDMOD1CalibrRegRead"
        Me.cmdHDMOD1CalibrRegRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1CalibrRegRead.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1CalibrRegRead.TabIndex = 385
        Me.cmdHDMOD1CalibrRegRead.Text = "Get"
        Me.cmdHDMOD1CalibrRegRead.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_C3_Get
        '
        Me.cmdHDMOD1_C3_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C3_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C3_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C3_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C3_Get.Location = New System.Drawing.Point(604, 80)
        Me.cmdHDMOD1_C3_Get.Name = "cmdHDMOD1_C3_Get"
        Me.cmdHDMOD1_C3_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C3_Get.Size = New System.Drawing.Size(80, 24)
        Me.cmdHDMOD1_C3_Get.TabIndex = 426
        Me.cmdHDMOD1_C3_Get.Text = "Get"
        Me.cmdHDMOD1_C3_Get.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_DC_I_Down
        '
        Me.cmdHDMOD1_DC_I_Down.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_I_Down.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_I_Down.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_I_Down.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_I_Down.Location = New System.Drawing.Point(60, 128)
        Me.cmdHDMOD1_DC_I_Down.Name = "cmdHDMOD1_DC_I_Down"
        Me.cmdHDMOD1_DC_I_Down.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_I_Down.Size = New System.Drawing.Size(56, 24)
        Me.cmdHDMOD1_DC_I_Down.TabIndex = 387
        Me.cmdHDMOD1_DC_I_Down.Text = "<<"
        Me.cmdHDMOD1_DC_I_Down.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_C3_Apply
        '
        Me.cmdHDMOD1_C3_Apply.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C3_Apply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C3_Apply.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C3_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C3_Apply.Location = New System.Drawing.Point(604, 104)
        Me.cmdHDMOD1_C3_Apply.Name = "cmdHDMOD1_C3_Apply"
        Me.cmdHDMOD1_C3_Apply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C3_Apply.Size = New System.Drawing.Size(80, 24)
        Me.cmdHDMOD1_C3_Apply.TabIndex = 427
        Me.cmdHDMOD1_C3_Apply.Text = "Apply"
        Me.cmdHDMOD1_C3_Apply.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_DC_I_Up
        '
        Me.cmdHDMOD1_DC_I_Up.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_I_Up.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_I_Up.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_I_Up.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_I_Up.Location = New System.Drawing.Point(124, 128)
        Me.cmdHDMOD1_DC_I_Up.Name = "cmdHDMOD1_DC_I_Up"
        Me.cmdHDMOD1_DC_I_Up.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_I_Up.Size = New System.Drawing.Size(56, 24)
        Me.cmdHDMOD1_DC_I_Up.TabIndex = 390
        Me.cmdHDMOD1_DC_I_Up.Text = ">>"
        Me.cmdHDMOD1_DC_I_Up.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(604, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(32, 20)
        Me.Label21.TabIndex = 425
        Me.Label21.Text = "C3"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHDMOD1_DC_Step
        '
        Me.cmbHDMOD1_DC_Step.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1_DC_Step.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1_DC_Step.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1_DC_Step.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1_DC_Step.Items.AddRange(New Object() {"1", "5", "10", "20", "30"})
        Me.cmbHDMOD1_DC_Step.Location = New System.Drawing.Point(188, 128)
        Me.cmbHDMOD1_DC_Step.Name = "cmbHDMOD1_DC_Step"
        Me.cmbHDMOD1_DC_Step.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1_DC_Step.Size = New System.Drawing.Size(40, 23)
        Me.cmbHDMOD1_DC_Step.TabIndex = 391
        Me.cmbHDMOD1_DC_Step.Text = "1"
        '
        'txtHDMOD1_C3
        '
        Me.txtHDMOD1_C3.AcceptsReturn = True
        Me.txtHDMOD1_C3.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1_C3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1_C3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1_C3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1_C3.Location = New System.Drawing.Point(640, 56)
        Me.txtHDMOD1_C3.MaxLength = 0
        Me.txtHDMOD1_C3.Name = "txtHDMOD1_C3"
        Me.txtHDMOD1_C3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1_C3.Size = New System.Drawing.Size(40, 21)
        Me.txtHDMOD1_C3.TabIndex = 424
        Me.txtHDMOD1_C3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHDMOD1_DC_I
        '
        Me.txtHDMOD1_DC_I.AcceptsReturn = True
        Me.txtHDMOD1_DC_I.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1_DC_I.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1_DC_I.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1_DC_I.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1_DC_I.Location = New System.Drawing.Point(132, 56)
        Me.txtHDMOD1_DC_I.MaxLength = 0
        Me.txtHDMOD1_DC_I.Name = "txtHDMOD1_DC_I"
        Me.txtHDMOD1_DC_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1_DC_I.Size = New System.Drawing.Size(72, 21)
        Me.txtHDMOD1_DC_I.TabIndex = 392
        Me.txtHDMOD1_DC_I.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHDMOD1_C3_Up
        '
        Me.cmdHDMOD1_C3_Up.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C3_Up.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C3_Up.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C3_Up.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C3_Up.Location = New System.Drawing.Point(644, 128)
        Me.cmdHDMOD1_C3_Up.Name = "cmdHDMOD1_C3_Up"
        Me.cmdHDMOD1_C3_Up.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C3_Up.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C3_Up.TabIndex = 422
        Me.cmdHDMOD1_C3_Up.Text = ">>"
        Me.cmdHDMOD1_C3_Up.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(60, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(72, 20)
        Me.Label15.TabIndex = 393
        Me.Label15.Text = "DC I"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHDMOD1_C3_Down
        '
        Me.cmdHDMOD1_C3_Down.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C3_Down.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C3_Down.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C3_Down.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C3_Down.Location = New System.Drawing.Point(604, 128)
        Me.cmdHDMOD1_C3_Down.Name = "cmdHDMOD1_C3_Down"
        Me.cmdHDMOD1_C3_Down.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C3_Down.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C3_Down.TabIndex = 421
        Me.cmdHDMOD1_C3_Down.Text = "<<"
        Me.cmdHDMOD1_C3_Down.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_DC_I_Apply
        '
        Me.cmdHDMOD1_DC_I_Apply.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_I_Apply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_I_Apply.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_I_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_I_Apply.Location = New System.Drawing.Point(60, 104)
        Me.cmdHDMOD1_DC_I_Apply.Name = "cmdHDMOD1_DC_I_Apply"
        Me.cmdHDMOD1_DC_I_Apply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_I_Apply.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_DC_I_Apply.TabIndex = 395
        Me.cmdHDMOD1_DC_I_Apply.Text = "Apply"
        Me.cmdHDMOD1_DC_I_Apply.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_DC_I_Get
        '
        Me.cmdHDMOD1_DC_I_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_I_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_I_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_I_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_I_Get.Location = New System.Drawing.Point(60, 80)
        Me.cmdHDMOD1_DC_I_Get.Name = "cmdHDMOD1_DC_I_Get"
        Me.cmdHDMOD1_DC_I_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_I_Get.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_DC_I_Get.TabIndex = 394
        Me.cmdHDMOD1_DC_I_Get.Text = "Get"
        Me.cmdHDMOD1_DC_I_Get.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_C2_Apply
        '
        Me.cmdHDMOD1_C2_Apply.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C2_Apply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C2_Apply.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C2_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C2_Apply.Location = New System.Drawing.Point(452, 104)
        Me.cmdHDMOD1_C2_Apply.Name = "cmdHDMOD1_C2_Apply"
        Me.cmdHDMOD1_C2_Apply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C2_Apply.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_C2_Apply.TabIndex = 420
        Me.cmdHDMOD1_C2_Apply.Text = "Apply"
        Me.cmdHDMOD1_C2_Apply.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(60, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(296, 20)
        Me.Label16.TabIndex = 396
        Me.Label16.Text = "Decimal Numbers"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(488, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(32, 20)
        Me.Label19.TabIndex = 418
        Me.Label19.Text = "C2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(696, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(144, 20)
        Me.Label17.TabIndex = 397
        Me.Label17.Text = "Hexadecimal Numbers"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHDMOD1_C2
        '
        Me.txtHDMOD1_C2.AcceptsReturn = True
        Me.txtHDMOD1_C2.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1_C2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1_C2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1_C2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1_C2.Location = New System.Drawing.Point(524, 56)
        Me.txtHDMOD1_C2.MaxLength = 0
        Me.txtHDMOD1_C2.Name = "txtHDMOD1_C2"
        Me.txtHDMOD1_C2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1_C2.Size = New System.Drawing.Size(40, 21)
        Me.txtHDMOD1_C2.TabIndex = 417
        Me.txtHDMOD1_C2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHDMOD1_DC_Q_Down
        '
        Me.cmdHDMOD1_DC_Q_Down.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_Q_Down.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_Q_Down.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_Q_Down.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_Q_Down.Location = New System.Drawing.Point(236, 128)
        Me.cmdHDMOD1_DC_Q_Down.Name = "cmdHDMOD1_DC_Q_Down"
        Me.cmdHDMOD1_DC_Q_Down.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_Q_Down.Size = New System.Drawing.Size(56, 24)
        Me.cmdHDMOD1_DC_Q_Down.TabIndex = 398
        Me.cmdHDMOD1_DC_Q_Down.Text = "<<"
        Me.cmdHDMOD1_DC_Q_Down.UseVisualStyleBackColor = False
        '
        'cmdHDMOD1_C2_Up
        '
        Me.cmdHDMOD1_C2_Up.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C2_Up.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C2_Up.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C2_Up.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C2_Up.Location = New System.Drawing.Point(556, 128)
    End Sub

End Class
