Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.cmdHDMOD1_C2_Up.Name = "cmdHDMOD1_C2_Up"
        Me.cmdHDMOD1_C2_Up.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C2_Up.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C2_Up.TabIndex = 415
        Me.cmdHDMOD1_C2_Up.Text = ">>"
        Me.cmdHDMOD1_C2_Up.UseVisualStyleBackColor = False
        Me.cmdHDMOD1_DC_Q_Up.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_Q_Up.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_Q_Up.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_Q_Up.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_Q_Up.Location = New System.Drawing.Point(300, 128)
        Me.cmdHDMOD1_DC_Q_Up.Name = "cmdHDMOD1_DC_Q_Up"
        Me.cmdHDMOD1_DC_Q_Up.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_Q_Up.Size = New System.Drawing.Size(56, 24)
        Me.cmdHDMOD1_DC_Q_Up.TabIndex = 399
        Me.cmdHDMOD1_DC_Q_Up.Text = ">>"
        Me.cmdHDMOD1_DC_Q_Up.UseVisualStyleBackColor = False
        Me.cmdHDMOD1_C2_Down.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C2_Down.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C2_Down.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C2_Down.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C2_Down.Location = New System.Drawing.Point(452, 128)
        Me.cmdHDMOD1_C2_Down.Name = "cmdHDMOD1_C2_Down"
        Me.cmdHDMOD1_C2_Down.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C2_Down.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C2_Down.TabIndex = 414
        Me.cmdHDMOD1_C2_Down.Text = "<<"
        Me.cmdHDMOD1_C2_Down.UseVisualStyleBackColor = False
        Me.txtHDMOD1_DC_Q.AcceptsReturn = True
        Me.txtHDMOD1_DC_Q.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1_DC_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1_DC_Q.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1_DC_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1_DC_Q.Location = New System.Drawing.Point(284, 56)
        Me.txtHDMOD1_DC_Q.MaxLength = 0
        Me.txtHDMOD1_DC_Q.Name = "txtHDMOD1_DC_Q"
        Me.txtHDMOD1_DC_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1_DC_Q.Size = New System.Drawing.Size(72, 21)
        Me.txtHDMOD1_DC_Q.TabIndex = 401
        Me.txtHDMOD1_DC_Q.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmdHDMOD1_C1_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C1_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C1_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C1_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C1_Get.Location = New System.Drawing.Point(364, 80)
        Me.cmdHDMOD1_C1_Get.Name = "cmdHDMOD1_C1_Get"
        Me.cmdHDMOD1_C1_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C1_Get.Size = New System.Drawing.Size(80, 24)
        Me.cmdHDMOD1_C1_Get.TabIndex = 412
        Me.cmdHDMOD1_C1_Get.Text = "Get"
        Me.cmdHDMOD1_C1_Get.UseVisualStyleBackColor = False
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(212, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 402
        Me.Label18.Text = "DC Q"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHDMOD1_C1_Apply.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C1_Apply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C1_Apply.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C1_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C1_Apply.Location = New System.Drawing.Point(364, 104)
        Me.cmdHDMOD1_C1_Apply.Name = "cmdHDMOD1_C1_Apply"
        Me.cmdHDMOD1_C1_Apply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C1_Apply.Size = New System.Drawing.Size(80, 24)
        Me.cmdHDMOD1_C1_Apply.TabIndex = 413
        Me.cmdHDMOD1_C1_Apply.Text = "Apply"
        Me.cmdHDMOD1_C1_Apply.UseVisualStyleBackColor = False
        Me.cmdHDMOD1_DC_Q_Apply.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_Q_Apply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_Q_Apply.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_Q_Apply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_Q_Apply.Location = New System.Drawing.Point(212, 104)
        Me.cmdHDMOD1_DC_Q_Apply.Name = "cmdHDMOD1_DC_Q_Apply"
        Me.cmdHDMOD1_DC_Q_Apply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_Q_Apply.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_DC_Q_Apply.TabIndex = 404
        Me.cmdHDMOD1_DC_Q_Apply.Text = "Apply"
        Me.cmdHDMOD1_DC_Q_Apply.UseVisualStyleBackColor = False
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(364, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(32, 20)
        Me.Label20.TabIndex = 411
        Me.Label20.Text = "C1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHDMOD1_DC_Q_Get.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_DC_Q_Get.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_DC_Q_Get.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_DC_Q_Get.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_DC_Q_Get.Location = New System.Drawing.Point(212, 80)
        Me.cmdHDMOD1_DC_Q_Get.Name = "cmdHDMOD1_DC_Q_Get"
        Me.cmdHDMOD1_DC_Q_Get.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_DC_Q_Get.Size = New System.Drawing.Size(144, 24)
        Me.cmdHDMOD1_DC_Q_Get.TabIndex = 403
        Me.cmdHDMOD1_DC_Q_Get.Text = "Get"
        Me.cmdHDMOD1_DC_Q_Get.UseVisualStyleBackColor = False
        Me.txtHDMOD1_C1.AcceptsReturn = True
        Me.txtHDMOD1_C1.BackColor = System.Drawing.SystemColors.Window
        Me.txtHDMOD1_C1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHDMOD1_C1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtHDMOD1_C1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHDMOD1_C1.Location = New System.Drawing.Point(400, 56)
        Me.txtHDMOD1_C1.MaxLength = 0
        Me.txtHDMOD1_C1.Name = "txtHDMOD1_C1"
        Me.txtHDMOD1_C1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHDMOD1_C1.Size = New System.Drawing.Size(40, 21)
        Me.txtHDMOD1_C1.TabIndex = 410
        Me.txtHDMOD1_C1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmdHDMOD1_C1_Down.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C1_Down.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C1_Down.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C1_Down.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C1_Down.Location = New System.Drawing.Point(364, 128)
        Me.cmdHDMOD1_C1_Down.Name = "cmdHDMOD1_C1_Down"
        Me.cmdHDMOD1_C1_Down.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C1_Down.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C1_Down.TabIndex = 407
        Me.cmdHDMOD1_C1_Down.Text = "<<"
        Me.cmdHDMOD1_C1_Down.UseVisualStyleBackColor = False
        Me.cmbHDMOD1_Cx_Step.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHDMOD1_Cx_Step.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHDMOD1_Cx_Step.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbHDMOD1_Cx_Step.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHDMOD1_Cx_Step.Items.AddRange(New Object() {"1", "5", "10", "20", "30"})
        Me.cmbHDMOD1_Cx_Step.Location = New System.Drawing.Point(500, 128)
        Me.cmbHDMOD1_Cx_Step.Name = "cmbHDMOD1_Cx_Step"
        Me.cmbHDMOD1_Cx_Step.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHDMOD1_Cx_Step.Size = New System.Drawing.Size(48, 23)
        Me.cmbHDMOD1_Cx_Step.TabIndex = 409
        Me.cmbHDMOD1_Cx_Step.Text = "1"
        Me.cmdHDMOD1_C1_Up.BackColor = System.Drawing.Color.Khaki
        Me.cmdHDMOD1_C1_Up.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHDMOD1_C1_Up.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdHDMOD1_C1_Up.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHDMOD1_C1_Up.Location = New System.Drawing.Point(404, 128)
        Me.cmdHDMOD1_C1_Up.Name = "cmdHDMOD1_C1_Up"
        Me.cmdHDMOD1_C1_Up.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHDMOD1_C1_Up.Size = New System.Drawing.Size(40, 24)
        Me.cmdHDMOD1_C1_Up.TabIndex = 408
        Me.cmdHDMOD1_C1_Up.Text = ">>"
        Me.cmdHDMOD1_C1_Up.UseVisualStyleBackColor = False
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(92, 504)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(84, 63)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 435
        Me.PictureBox2.TabStop = False
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(4, 504)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 63)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 434
        Me.PictureBox1.TabStop = False
        Me.lblHDMOD1GUIVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1GUIVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1GUIVersion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1GUIVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHDMOD1GUIVersion.Location = New System.Drawing.Point(692, 544)
        Me.lblHDMOD1GUIVersion.Name = "lblHDMOD1GUIVersion"
        Me.lblHDMOD1GUIVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1GUIVersion.Size = New System.Drawing.Size(120, 20)
        Me.lblHDMOD1GUIVersion.TabIndex = 433
        Me.lblHDMOD1GUIVersion.Text = "Application Version"
        Me.lblHDMOD1GUIVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(812, 544)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(84, 20)
        Me.Label13.TabIndex = 432
        Me.Label13.Text = "2v2"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAboutModel3.BackColor = System.Drawing.SystemColors.Control
        Me.lblAboutModel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAboutModel3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblAboutModel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAboutModel3.Location = New System.Drawing.Point(32, 128)
        Me.lblAboutModel3.Name = "lblAboutModel3"
        Me.lblAboutModel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAboutModel3.Size = New System.Drawing.Size(836, 32)
        Me.lblAboutModel3.TabIndex = 431
        Me.lblAboutModel3.Text = "CVBS + L/R to DVB-T Modulator"
        Me.lblAboutModel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAboutModel2.BackColor = System.Drawing.SystemColors.Control
        Me.lblAboutModel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAboutModel2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblAboutModel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAboutModel2.Location = New System.Drawing.Point(32, 96)
        Me.lblAboutModel2.Name = "lblAboutModel2"
        Me.lblAboutModel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAboutModel2.Size = New System.Drawing.Size(836, 32)
        Me.lblAboutModel2.TabIndex = 430
        Me.lblAboutModel2.Text = "HDMI to DVB-T Modulator"
        Me.lblAboutModel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAboutComments.BackColor = System.Drawing.SystemColors.Control
        Me.lblAboutComments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAboutComments.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblAboutComments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAboutComments.Location = New System.Drawing.Point(32, 160)
        Me.lblAboutComments.Name = "lblAboutComments"
        Me.lblAboutComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAboutComments.Size = New System.Drawing.Size(836, 32)
        Me.lblAboutComments.TabIndex = 429
        Me.lblAboutComments.Text = "URL "
        Me.lblAboutComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAboutModel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblAboutModel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAboutModel1.Font = New System.Drawing.Font("Times New Roman", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblAboutModel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAboutModel1.Location = New System.Drawing.Point(32, 8)
        Me.lblAboutModel1.Name = "lblAboutModel1"
        Me.lblAboutModel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAboutModel1.Size = New System.Drawing.Size(836, 88)
        Me.lblAboutModel1.TabIndex = 428
        Me.lblAboutModel1.Text = "Model"
        Me.lblAboutModel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMainMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainMSG.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblMainMSG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainMSG.Location = New System.Drawing.Point(172, 600)
        Me.lblMainMSG.Name = "lblMainMSG"
        Me.lblMainMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainMSG.Size = New System.Drawing.Size(160, 37)
        Me.lblMainMSG.TabIndex = 226
        Me.lblMainMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMainMSG.Visible = False
        Me.lblMainCurrentTask.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainCurrentTask.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainCurrentTask.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblMainCurrentTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainCurrentTask.Location = New System.Drawing.Point(344, 604)
        Me.lblMainCurrentTask.Name = "lblMainCurrentTask"
        Me.lblMainCurrentTask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainCurrentTask.Size = New System.Drawing.Size(736, 29)
        Me.lblMainCurrentTask.TabIndex = 254
        Me.lblMainCurrentTask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMainAdapterStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainAdapterStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainAdapterStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblMainAdapterStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainAdapterStatus.Location = New System.Drawing.Point(8, 600)
        Me.lblMainAdapterStatus.Name = "lblMainAdapterStatus"
        Me.lblMainAdapterStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainAdapterStatus.Size = New System.Drawing.Size(160, 33)
        Me.lblMainAdapterStatus.TabIndex = 332
        Me.lblMainAdapterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.picboxLogo1.BackColor = System.Drawing.Color.White
        Me.picboxLogo1.Image = CType(resources.GetObject("picboxLogo1.Image"), System.Drawing.Image)
        Me.picboxLogo1.InitialImage = Nothing
        Me.picboxLogo1.Location = New System.Drawing.Point(4, 112)
        Me.picboxLogo1.Name = "picboxLogo1"
        Me.picboxLogo1.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo1.TabIndex = 329
        Me.picboxLogo1.TabStop = False
        Me.picboxLogo1.Visible = False
        Me.lblMainComPort.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainComPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainComPort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblMainComPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainComPort.Location = New System.Drawing.Point(8, 4)
        Me.lblMainComPort.Name = "lblMainComPort"
        Me.lblMainComPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainComPort.Size = New System.Drawing.Size(152, 20)
        Me.lblMainComPort.TabIndex = 369
        Me.lblMainComPort.Text = "ComPort"
        Me.lblMainComPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmbMainComPort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmbMainComPort.FormattingEnabled = True
        Me.cmbMainComPort.Location = New System.Drawing.Point(8, 24)
        Me.cmbMainComPort.Name = "cmbMainComPort"
        Me.cmbMainComPort.Size = New System.Drawing.Size(152, 23)
        Me.cmbMainComPort.TabIndex = 368
        Me.cmdMainConnect.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainConnect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainConnect.Location = New System.Drawing.Point(8, 51)
        Me.cmdMainConnect.Name = "cmdMainConnect"
        Me.cmdMainConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainConnect.Size = New System.Drawing.Size(152, 24)
        Me.cmdMainConnect.TabIndex = 367
        Me.cmdMainConnect.Text = "Connect"
        Me.cmdMainConnect.UseVisualStyleBackColor = False
        Me.cmdMainDisconnect.BackColor = System.Drawing.Color.Khaki
        Me.cmdMainDisconnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMainDisconnect.Enabled = False
        Me.cmdMainDisconnect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdMainDisconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMainDisconnect.Location = New System.Drawing.Point(8, 80)
        Me.cmdMainDisconnect.Name = "cmdMainDisconnect"
        Me.cmdMainDisconnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMainDisconnect.Size = New System.Drawing.Size(152, 24)
        Me.cmdMainDisconnect.TabIndex = 370
        Me.cmdMainDisconnect.Text = "Disconnect"
        Me.cmdMainDisconnect.UseVisualStyleBackColor = False
        Me.picboxLogo2.BackColor = System.Drawing.Color.White
        Me.picboxLogo2.Image = CType(resources.GetObject("picboxLogo2.Image"), System.Drawing.Image)
        Me.picboxLogo2.InitialImage = Nothing
        Me.picboxLogo2.Location = New System.Drawing.Point(4, 112)
        Me.picboxLogo2.Name = "picboxLogo2"
        Me.picboxLogo2.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo2.TabIndex = 345
        Me.picboxLogo2.TabStop = False
        Me.picboxLogo2.Visible = False
        Me.picboxLogo3.BackColor = System.Drawing.Color.White
        Me.picboxLogo3.Image = CType(resources.GetObject("picboxLogo3.Image"), System.Drawing.Image)
        Me.picboxLogo3.InitialImage = Nothing
        Me.picboxLogo3.Location = New System.Drawing.Point(4, 113)
        Me.picboxLogo3.Name = "picboxLogo3"
        Me.picboxLogo3.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo3.TabIndex = 348
        Me.picboxLogo3.TabStop = False
        Me.picboxLogo3.Visible = False
        Me.picboxLogo4.BackColor = System.Drawing.Color.White
        Me.picboxLogo4.Image = CType(resources.GetObject("picboxLogo4.Image"), System.Drawing.Image)
        Me.picboxLogo4.InitialImage = Nothing
        Me.picboxLogo4.Location = New System.Drawing.Point(4, 113)
        Me.picboxLogo4.Name = "picboxLogo4"
        Me.picboxLogo4.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo4.TabIndex = 348
        Me.picboxLogo4.TabStop = False
        Me.picboxLogo4.Visible = False
        Me.lblHDMOD1_LeftLabel.BackColor = System.Drawing.SystemColors.Control
        Me.lblHDMOD1_LeftLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMOD1_LeftLabel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblHDMOD1_LeftLabel.ForeColor = System.Drawing.Color.DarkRed
        Me.lblHDMOD1_LeftLabel.Location = New System.Drawing.Point(4, 109)
        Me.lblHDMOD1_LeftLabel.Name = "lblHDMOD1_LeftLabel"
        Me.lblHDMOD1_LeftLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMOD1_LeftLabel.Size = New System.Drawing.Size(164, 491)
        Me.lblHDMOD1_LeftLabel.TabIndex = 371
        Me.lblHDMOD1_LeftLabel.Text = "- MIRONO - For Internal Use Only!"
        Me.lblHDMOD1_LeftLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHDMOD1_LeftLabel.Visible = False
        Me.picboxLogo5.BackColor = System.Drawing.Color.White
        Me.picboxLogo5.Image = CType(resources.GetObject("picboxLogo5.Image"), System.Drawing.Image)
        Me.picboxLogo5.InitialImage = Nothing
        Me.picboxLogo5.Location = New System.Drawing.Point(4, 112)
        Me.picboxLogo5.Name = "picboxLogo5"
        Me.picboxLogo5.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo5.TabIndex = 373
        Me.picboxLogo5.TabStop = False
        Me.picboxLogo5.Visible = False
        Me.picboxLogo6.BackColor = System.Drawing.Color.White
        Me.picboxLogo6.Image = CType(resources.GetObject("picboxLogo6.Image"), System.Drawing.Image)
        Me.picboxLogo6.InitialImage = Nothing
        Me.picboxLogo6.Location = New System.Drawing.Point(4, 112)
        Me.picboxLogo6.Name = "picboxLogo6"
        Me.picboxLogo6.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo6.TabIndex = 374
        Me.picboxLogo6.TabStop = False
        Me.picboxLogo6.Visible = False
        Me.picboxLogo7.BackColor = System.Drawing.Color.White
        Me.picboxLogo7.Image = CType(resources.GetObject("picboxLogo7.Image"), System.Drawing.Image)
        Me.picboxLogo7.InitialImage = Nothing
        Me.picboxLogo7.Location = New System.Drawing.Point(4, 112)
        Me.picboxLogo7.Name = "picboxLogo7"
        Me.picboxLogo7.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo7.TabIndex = 375
        Me.picboxLogo7.TabStop = False
        Me.picboxLogo7.Visible = False
        Me.picboxLogo8.BackColor = System.Drawing.Color.White
        Me.picboxLogo8.Image = CType(resources.GetObject("picboxLogo8.Image"), System.Drawing.Image)
        Me.picboxLogo8.InitialImage = Nothing
        Me.picboxLogo8.Location = New System.Drawing.Point(4, 109)
        Me.picboxLogo8.Name = "picboxLogo8"
        Me.picboxLogo8.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo8.TabIndex = 376
        Me.picboxLogo8.TabStop = False
        Me.picboxLogo8.Visible = False
        Me.picboxLogo9.BackColor = System.Drawing.Color.White
        Me.picboxLogo9.Image = CType(resources.GetObject("picboxLogo9.Image"), System.Drawing.Image)
        Me.picboxLogo9.InitialImage = Nothing
        Me.picboxLogo9.Location = New System.Drawing.Point(4, 109)
        Me.picboxLogo9.Name = "picboxLogo9"
        Me.picboxLogo9.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo9.TabIndex = 378
        Me.picboxLogo9.TabStop = False
        Me.picboxLogo9.Visible = False
        Me.picboxLogo10.BackColor = System.Drawing.Color.White
        Me.picboxLogo10.Image = CType(resources.GetObject("picboxLogo10.Image"), System.Drawing.Image)
        Me.picboxLogo10.InitialImage = Nothing
        Me.picboxLogo10.Location = New System.Drawing.Point(4, 109)
        Me.picboxLogo10.Name = "picboxLogo10"
        Me.picboxLogo10.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo10.TabIndex = 385
        Me.picboxLogo10.TabStop = False
        Me.picboxLogo10.Visible = False
        Me.picboxLogo11.BackColor = System.Drawing.Color.White
        Me.picboxLogo11.Image = CType(resources.GetObject("picboxLogo11.Image"), System.Drawing.Image)
        Me.picboxLogo11.InitialImage = Nothing
        Me.picboxLogo11.Location = New System.Drawing.Point(4, 108)
        Me.picboxLogo11.Name = "picboxLogo11"
        Me.picboxLogo11.Size = New System.Drawing.Size(164, 488)
        Me.picboxLogo11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picboxLogo11.TabIndex = 386
        Me.picboxLogo11.TabStop = False
        Me.picboxLogo11.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 640)
        Me.Controls.Add(Me.picboxLogo11)
        Me.Controls.Add(Me.picboxLogo10)
        Me.Controls.Add(Me.picboxLogo9)
        Me.Controls.Add(Me.picboxLogo8)
        Me.Controls.Add(Me.picboxLogo7)
        Me.Controls.Add(Me.picboxLogo6)
        Me.Controls.Add(Me.picboxLogo5)
        Me.Controls.Add(Me.cmdMainDisconnect)
        Me.Controls.Add(Me.lblMainComPort)
        Me.Controls.Add(Me.cmbMainComPort)
        Me.Controls.Add(Me.cmdMainConnect)
        Me.Controls.Add(Me.lblMainAdapterStatus)
        Me.Controls.Add(Me.lblMainCurrentTask)
        Me.Controls.Add(Me.lblMainMSG)
        Me.Controls.Add(Me.TabCtrl)
        Me.Controls.Add(Me.picboxLogo1)
        Me.Controls.Add(Me.picboxLogo2)
        Me.Controls.Add(Me.picboxLogo3)
        Me.Controls.Add(Me.picboxLogo4)
        Me.Controls.Add(Me.lblHDMOD1_LeftLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "MainForm"
        Me.TabCtrl.ResumeLayout(False)
        Me.tabBasic.ResumeLayout(False)
        Me.tabBasic.PerformLayout()
        Me.gbxHDMOD1_SYS.ResumeLayout(False)
        Me.gbxHDMOD1_SYS.PerformLayout()
        Me.gbxHDMOD1_MUX.ResumeLayout(False)
        Me.gbxHDMOD1_MUX.PerformLayout()
        Me.gbxHDMOD1_ENC.ResumeLayout(False)
        Me.gbxHDMOD1_Tx.ResumeLayout(False)
        Me.gbxHDMOD1_Tx.PerformLayout()
        Me.tabAbout.ResumeLayout(False)
        Me.gbxCalibrate.ResumeLayout(False)
        Me.gbxCalibrate.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxLogo11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
