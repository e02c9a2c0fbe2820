' Sets up the main window and manages the serial link to the modulator. On load it fills the port
' and channel lists, chooses an access mode and a brand (title, model name, colours, logo) from
' strCompany, and paints the buttons in the brand colours. Connecting opens a UART driver through
' OpenCommAdapterClass, configures it with HDMOD1.SetAdapter and then reads every device setting.
' Disconnecting and closing the form go through the same OpenAndConfigureCommunicationAdapter with
' both flags False. The fields strActiveBlock, strAdapterName, strComPortName and the two
' booCommAdapter flags carry state between these calls, so strActiveBlock must be set before the
' adapter is opened.
Option Strict Off
Option Explicit On
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub App_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim Ctrl As Control
        Dim i As Integer

        ' The port list is read once, so ports plugged in after the form loads do not appear until
        ' the program restarts.
        For Each sPort As String In My.Computer.Ports.SerialPortNames
            cmbMainComPort.Items.Add(sPort)
        Next

        ' OpenAndConfigureCommunicationAdapter selects its adapter on strActiveBlock, so it must
        ' hold the current tab name before any connect is attempted.
        strActiveBlock = TabCtrl.SelectedTab.Name
        ' Fills DVCommParam with fixed loop counts and delays before any command can be sent.
        ApplyDVBlockComSettings()

        ' Two ranges give 8 + 49 = 57 entries; values 13 to 20 are not offered.
        For i = 5 To 12
            cmbHDMOD1TxChannel.Items.Add(i)
        Next
        For i = 21 To 69
            cmbHDMOD1TxChannel.Items.Add(i)
        Next

        ' Sets the starting access mode from the brand. The status-label double-click can later
        ' change it with a password.
        If strCompany = "MIRONO Production" Then strGUIMODE = "Full Access" Else strGUIMODE = "Customer"

        ' Runs before the branding chain, so the control visibility it sets does not depend on
        ' which brand branch is taken.
        ManageGUIMode()

        AuxMain()

        ' The handler is attached here at load and not in the designer, so MonitorTimerEvent only
        ' fires for timer ticks after this point.
        AddHandler MonitorTimer.Tick, AddressOf MonitorTimerEvent

        ' Each branch sets the title, About text, model name and the three colours used below, and
        ' most also show one logo picture box. When no branch matches, these fields keep whatever
        ' values they already had.
        If strCompany = "MIRONO Production" Then

            strFormTitle = "Mirono. For Internal Use Only!"
            strAboutComments = "www.maker.example"

            strModel = "MIRONO Production"

            colButtonBackColor = Color.CornflowerBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.CornflowerBlue

            lblHDMOD1_LeftLabel.Visible = True

        ElseIf strCompany = "MIRONO" Then

            strFormTitle = "Mirono"
            strAboutComments = "www.maker.example"

            strModel = "HDMOD-1"

            colButtonBackColor = Color.CornflowerBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.CornflowerBlue

            picboxLogo1.Visible = True
            ' RotateFlip changes the image object in place, so the logo stays rotated for as long
            ' as the form lives.
            picboxLogo1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "WELROLOR" Then

            strFormTitle = "WELROLOR"
            strAboutComments = "www.partner-one.example"

            strModel = "MHD-100"

            colButtonBackColor = Color.CadetBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.CadetBlue

            picboxLogo2.Visible = True
            picboxLogo2.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "DORMETRO" Then

            strFormTitle = "DORMETRO"
            strAboutComments = "www.partner-two.example"

            strModel = "DHM-2056"

            colButtonBackColor = Color.Khaki
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.Transparent

            picboxLogo3.Visible = True
            picboxLogo3.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "VISION" Then

            strFormTitle = "NORVID"
            strAboutComments = "www.partner-three.example"

            strModel = "V40-10HD"

            colButtonBackColor = Color.Khaki
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.Transparent

            picboxLogo4.Visible = True
            picboxLogo4.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "TALRADEX" Then

            strFormTitle = "TALRADEX"
            strAboutComments = "www.partner-four.example"

            strModel = "HD-100"

            colButtonBackColor = Color.DarkOrange
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.Transparent

            picboxLogo5.Visible = True
            picboxLogo5.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "WELROLOR" Then

            strFormTitle = "WELROLOR"
            strAboutComments = "www.partner-five.example"

            strModel = "87420"

            colButtonBackColor = Color.FromArgb(255, 10, 10)
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.Red

            picboxLogo6.Visible = True
            picboxLogo6.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

            'edit labels in Italian
            gbxHDMOD1_Tx.Text = "Impostazioni DVB-T"
            gbxHDMOD1_ENC.Text = "Impostazioni Encoder"
            gbxHDMOD1_MUX.Text = "Impostazioni Multiplexer"
            gbxHDMOD1_SYS.Text = "Sistema"

            lblHDMOD1NETName.Text = "Nome"
            lblHDMOD1NETNameComments.Text = "(Max. 16 caratteri)"
            lblHDMOD1ServiceName.Text = "Programma"
            lblHDMOD1PMTPID.Text = "PID PMT"
            lblHDMOD1VideoPID.Text = "PID Video"
            lblHDMOD1AudioPID.Text = "PID Audio"
            lblHDMOD1SysStatus.Text = "Stato"
            lblHDMOD1FWVer.Text = "Versione FW"
            lblHDMOD1SWVer.Text = "Versione SW"
            lblHDMOD1SerialNo.Text = "Lotto Numero"

            cmdHDMOD1_GetTx.Text = "Copia"
            cmdHDMOD1_GetMedia.Text = "Copia"
            cmdHDMOD1_GetTS.Text = "Copia"
            cmdHDMOD1_GetSYS.Text = "Copia"
            cmdHDMOD1_ApplyTx.Text = "Conferma"
            cmdHDMOD1_ApplyMedia.Text = "Conferma"
            cmdHDMOD1_ApplyTS.Text = "Conferma"
            cmdHDMOD1_ApplySYS.Text = "Conferma"
            cmdHDMOD1_FactorySettings.Text = "Impostazioni di Fabbrica"
            cmdHDMOD1_Reset.Text = "Ripristino Sistema"
            cmdHDMOD1_GetAll.Text = "Copia tutti i parametri"
            cmdMainConnect.Text = "Connetti"
            cmdMainDisconnect.Text = "Disconnetti"
            lblHDMOD1GUIVersion.Text = "Versione"
            TabCtrl.TabPages("tabAbout").Text = " Info"
            lblAboutModel2.Text = "Modulatore HDMI - DVB-T"
            lblAboutModel3.Text = "Modulatore CVBS + L/R - DVB-T"
            strMSGConnected = "Connesso"
            strMSGNotConnected = "Non Connesso"
            strDone = "Fatto"
            strWait = "Attendere prego"
            strFailed = "Non riuscito"
        ElseIf strCompany = "CALVODEX" Then

            strFormTitle = "CALVODEX"
            strAboutComments = "www.partner-six.example"

            strModel = "FHD-1102"

            colButtonBackColor = Color.DodgerBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.Transparent

            picboxLogo7.Visible = True
            picboxLogo7.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

            lblAboutModel2.Text = "Single HD Digital Modulator"
            lblAboutModel3.Text = "HDMI or CVBS + R/L Input to DVB-T (COFDM)"

        ElseIf strCompany = "PELROMEX" Then

            strFormTitle = strCompany
            strAboutComments = "www.partner-seven.example"

            strModel = "MOD-HDTV"

            ' RGB packs red + green*256 + blue*65536 into an OLE colour, and FromOle unpacks it.
            ' For example, RGB(0, 176, 169) = 0 + 45056 + 11075584 = 11120640.
            colButtonBackColor = ColorTranslator.FromOle(RGB(0, 176, 169))
            colButtonTextColor = Color.Black
            colAboutBackColor = ColorTranslator.FromOle(RGB(0, 176, 169))

            picboxLogo8.Visible = True
            picboxLogo8.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "CYVOMEX" Then

            strFormTitle = "CYVOMEX"
            strAboutComments = "www.partner-eight.example"

            strModel = "MD-1HD"

            colButtonBackColor = ColorTranslator.FromOle(RGB(57, 49, 133))
            colButtonTextColor = Color.White
            colAboutBackColor = ColorTranslator.FromOle(RGB(57, 49, 133))

            picboxLogo9.Visible = True
            picboxLogo9.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "NEUTRAL" Then

            strFormTitle = "HD Modulator GUI"
            strAboutComments = ""

            strModel = "HD Modulator"

            colButtonBackColor = Color.CornflowerBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.CornflowerBlue

        ElseIf strCompany = "ZENVAREL" Then

            strFormTitle = "ZENVAREL"
            strAboutComments = "www.partner-nine.example"

            strModel = "MV7480"

            colButtonBackColor = ColorTranslator.FromOle(RGB(136, 157, 186))
            colButtonTextColor = Color.Black
            colAboutBackColor = ColorTranslator.FromOle(RGB(136, 157, 186))

            picboxLogo10.Visible = True
            picboxLogo10.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)

        ElseIf strCompany = "Space TV" Then

            strFormTitle = "Orbit Media"
            strAboutComments = "www.partner-ten.example"

            strModel = "MOD-HDMI"

            colButtonBackColor = Color.CornflowerBlue
            colButtonTextColor = Color.Black
            colAboutBackColor = Color.CornflowerBlue

            picboxLogo11.Visible = True

        End If

        ' This build is the general model for every reseller: it replaces the model name chosen
        ' above and hides the second and third About lines, so the texts set for them never show.
        If booGeneralModel Then
            strModel = "HD Modulator"
            lblAboutModel2.Visible = False
            lblAboutModel3.Visible = False
        End If

        ' Copies the chosen branding into the visible controls. This runs after the general-model
        ' override, so that override wins.
        Me.Text = strFormTitle
        TabCtrl.TabPages("tabBasic").Text = strModel
        lblAboutModel1.Text = strModel
        lblAboutComments.Text = strAboutComments
        cmdMainConnect.BackColor = colButtonBackColor
        lblAboutModel1.ForeColor = colButtonTextColor
        lblAboutModel2.ForeColor = colButtonTextColor
        lblAboutModel3.ForeColor = colButtonTextColor
        lblAboutComments.ForeColor = colButtonTextColor
        lblAboutModel1.BackColor = colAboutBackColor
        lblAboutModel2.BackColor = colAboutBackColor
        lblAboutModel3.BackColor = colAboutBackColor
        lblAboutComments.BackColor = colAboutBackColor

        ' Me.Controls holds only top-level controls, so buttons nested in the tab page and the
        ' four group boxes are recoloured by the loops that follow. Buttons in any other container
        ' keep their designer colours. TypeName matches the exact class name only, so subclasses
        ' of Button are skipped.
        For Each Ctrl In Me.Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        For Each Ctrl In TabCtrl.TabPages(0).Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        For Each Ctrl In gbxHDMOD1_Tx.Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        For Each Ctrl In gbxHDMOD1_ENC.Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        For Each Ctrl In gbxHDMOD1_MUX.Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        For Each Ctrl In gbxHDMOD1_SYS.Controls
            If TypeName(Ctrl) = "Button" Then
                Ctrl.BackColor = colButtonBackColor
                Ctrl.ForeColor = colButtonTextColor
            End If
        Next

        ' The status starts as not connected because no adapter is opened during load.
        lblMainAdapterStatus.Text = strMSGNotConnected

    End Sub

    ''' <summary>
    ''' Closing with both flags False shuts the UART driver if one is open. When strAdapterName is
    ''' empty, OpenCommAdapterClass simply returns False.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        OpenAndConfigureCommunicationAdapter(False, False)
    End Sub

    ''' <summary>
    ''' Refresh forces an immediate repaint, so the message shows even while a long synchronous
    ''' operation blocks the UI thread.
    ''' </summary>
    Sub MSG(ByVal strMessage As String, ByVal strCurrentTask As String, ByVal BColor As Color, ByVal booEN As Boolean)
        lblMainMSG.Text = strMessage
        lblMainMSG.BackColor = BColor
        lblMainMSG.Visible = True
        lblMainCurrentTask.Text = strCurrentTask
        Refresh()
    End Sub

    Private Sub cmdMainConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainConnect.Click

        ' Opens the port and configures the adapter in one call. The two flags checked next record
        ' how far this got.
        OpenAndConfigureCommunicationAdapter(True, True)

        ' Device settings are read only when both the open and the configure steps succeeded.
        If booCommAdapterClassIsOpen And booCommAdapterIsConfigured Then

            ManageCommControls(False)

            cmdHDMOD1_GetAll_Click(sender, e)

        Else

            ' On failure, disconnecting resets both flags, the adapter name and the port name, and
            ' restores the button states, so the next attempt starts clean.
            cmdMainDisconnect_Click(sender, e)

        End If

    End Sub

    Private Sub cmdMainDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainDisconnect.Click

        OpenAndConfigureCommunicationAdapter(False, False)
        ManageCommControls(False)

    End Sub

    ''' <summary>
    ''' With booDisableAll True, all three connection controls are disabled. Otherwise Connect and
    ''' the port list are enabled only while closed, and Disconnect only while open. For example,
    ''' open and not disabled gives Connect False, Disconnect True and port list False.
    ''' </summary>
    Private Sub ManageCommControls(ByVal booDisableAll As Boolean)

        If booCommAdapterClassIsOpen Then
            lblMainAdapterStatus.Text = strMSGConnected
        Else
            lblMainAdapterStatus.Text = strMSGNotConnected
        End If

        cmdMainConnect.Enabled = (Not booDisableAll) And (Not booCommAdapterClassIsOpen)
        cmdMainDisconnect.Enabled = (Not booDisableAll) And (booCommAdapterClassIsOpen)
        cmbMainComPort.Enabled = (Not booDisableAll) And (Not booCommAdapterClassIsOpen)

    End Sub

    Private Sub TabCtrl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCtrl.SelectedIndexChanged

        strActiveBlock = TabCtrl.SelectedTab.Name

        ' The tabGeneral page locks the connection controls and hides the message label. Every
        ' other tab restores them according to the open flag.
        Select Case strActiveBlock
            Case "tabGeneral"
                ManageCommControls(True)
                lblMainMSG.Visible = False
            Case Else
                ManageCommControls(False)
                lblMainMSG.Visible = True
        End Select

        ' Reconfigures the open link for the new tab without reopening the port. A tab other than
        ' tabBasic or tabAbout reaches Case Else and reports an unknown device.
        If booCommAdapterClassIsOpen Then OpenAndConfigureCommunicationAdapter(False, True)

    End Sub

    ''' <summary>
    ''' Flag pairs as noted below. The configure step needs an open class, and the final check
    ''' reports an error whenever either flag is still False after the call.
    ''' </summary>
    Private Sub OpenAndConfigureCommunicationAdapter(ByVal booOpen As Boolean, ByVal booConfigure As Boolean)

        '-- CloseCommAdapter - Case FALSE, FALSE
        '-- OpenCommAdapter - Case TRUE, FALSE
        '-- Change Setting - Case FALSE, TRUE

        If Not (booOpen Or booConfigure) Then

            ' The adapter name and port are cleared only after the close call, because
            ' OpenCommAdapterClass selects on strAdapterName and would exit early if it were
            ' already empty.
            OpenCommAdapterClass(False)
            booCommAdapterClassIsOpen = False
            booCommAdapterIsConfigured = False
            strAdapterName = ""
            strComPortName = ""

        Else

            'Setup Communication Parameters
            Select Case strActiveBlock
                'DVB-T related Blocks
                Case "tabBasic", "tabAbout"

                    ' Both names must be set before OpenCommAdapterClass runs, since it reads them
                    ' to decide what to create.
                    strAdapterName = "UART"
                    strComPortName = cmbMainComPort.Text
                    'Open only if booOpen is True
                    If booOpen Then booCommAdapterClassIsOpen = OpenCommAdapterClass(True)
                    'Config commAdapter only if booCommAdapterClassIsOpen
                    If booConfigure And booCommAdapterClassIsOpen Then
                        ' SetAdapter's Boolean result becomes the configured flag. With
                        ' booConfigure True and the class closed, the flag keeps its previous
                        ' value.
                        booCommAdapterIsConfigured = HDMOD1.SetAdapter
                    End If

                Case Else
                    AppErrMSG("Unknown Device")
            End Select

            'Checks
            If Not (booCommAdapterClassIsOpen And booCommAdapterIsConfigured) Then
                ' This check runs after Case Else as well, so an unknown tab produces two error
                ' messages in a row.
                AppErrMSG("Cannot Open / Configure Communication Port: " & strComPortName)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the whole Select finishes. Every Exit Function inside it leaves the
    ''' default False, and any runtime error jumps to out, which also returns False.
    ''' </summary>
    Private Function OpenCommAdapterClass(ByVal En As Boolean) As Boolean
        'Enables / Disables Comm Adapter
        On Error GoTo out

        Select Case strAdapterName
            Case "UART"
                If En Then
                    ' The port name must contain COM. For example, "COM3" gives InStr 1 and a
                    ' driver is created, while an empty combo text gives 0 and the function
                    ' returns False without creating one.
                    If InStr(strComPortName, "COM") = 0 Then
                        Exit Function
                    Else
                        UARTDriver = New UARTClass
                    End If
                Else
                    ' Closing disables the UART and then drops the reference. If no driver exists,
                    ' the call raises an error that goes to out.
                    UARTDriver.EnableUART(En)
                    UARTDriver = Nothing
                End If
            ' No adapter selected, such as before the first connect, so nothing is opened or
            ' closed.
            Case ""
                Exit Function
            Case Else
                AppErrMSG("Unknown Adapter")
                Exit Function
        End Select

        OpenCommAdapterClass = True
        Exit Function
out:
        OpenCommAdapterClass = False
    End Function

    Private Sub lblMainAdapterStatus_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMainAdapterStatus.DoubleClick
        Dim Res As String

        Res = InputBox("Please Enter Password.")

        ' Any input other than the stored setting, including cancelling the box, drops back to
        ' Customer mode rather than keeping the current mode.
        If Res = My.Settings.FullAccessPassword Then
            strGUIMODE = "Full Access"
        Else
            strGUIMODE = "Customer"
        End If

        ManageGUIMode()

    End Sub

    Private Sub ManageGUIMode()

        Dim booFullAccess As Boolean

        Select Case strGUIMODE
            'mode 1
            Case "Full Access"
                booFullAccess = True
                'mode 2
            Case "Customer"
                booFullAccess = False
            ' An unrecognised mode leaves every control as it was.
            Case Else
                AppErrMSG("Unsupported GUI Mode.")
                Exit Sub
        End Select

        ' The mode flag shows or hides the full-access buttons and monitor fields, enables the
        ' gain, source and system-apply controls, and makes the serial number editable.
        cmdHDMOD1_Reboot_Defaults.Visible = booFullAccess
        cmdHDMOD1_Reboot_Update.Visible = booFullAccess

        cmdMainOpenLogForm.Visible = booFullAccess
        cmdMainCloseLogForm.Visible = booFullAccess
        lblHDMOD1Gain.Enabled = booFullAccess
        cmbHDMOD1Gain.Enabled = booFullAccess
        cmbHDMOD1Source.Enabled = booFullAccess
        lblHDMOD1Source.Enabled = booFullAccess
        cmdHDMOD1_ApplySYS.Enabled = booFullAccess
        txtHDMOD1SerialNo.ReadOnly = Not booFullAccess
        cmdMainStartMonitorTimer.Visible = booFullAccess
        cmdMainStartMonitorTimer_38400.Visible = booFullAccess
        txtMainMonitorCounter.Visible = booFullAccess
        txtMainMonitorErrorCounter.Visible = booFullAccess
        gbxCalibrate.Visible = booFullAccess

    End Sub

    ''' <summary>
    ''' Marks a control as edited with red text and a "Changed" tag. Passing False restores black
    ''' text and an empty tag.
    ''' </summary>
    Public Sub ControlChanged(ByRef FC As Control, ByRef En As Boolean)

        If En Then
            FC.ForeColor = Color.Red
            FC.Tag = "Changed"
        Else
            FC.ForeColor = Color.Black
            FC.Tag = ""
        End If

    End Sub

    Private Sub ApplyDVBlockComSettings()
        ' These six values are the fixed timing for serial command and response loops. They are
        ' set once at load and apply to every later transfer.
        DVCommParam.DVBLOCKCommandLoopCyclesSerial = 1
        DVCommParam.DVBLOCKCommandLoopDelaySerial = 200
        DVCommParam.DVBLOCKResponseDelaySerial = 200
        DVCommParam.DVBLOCKResponseLoopCyclesSerial = 8
        DVCommParam.DVBLOCKResponseLoopDelaySerial = 500
        DVCommParam.DVBLOCKInterCommandDelay = 50
    End Sub

    Private Sub cmdMainOpenLogForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainOpenLogForm.Click

        ' Only one of the two log buttons is enabled at a time, which tracks whether the log form
        ' was opened from here.
        LogForm.Show()
        cmdMainOpenLogForm.Enabled = False
        cmdMainCloseLogForm.Enabled = True

    End Sub

    Private Sub cmdMainCloseLogForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainCloseLogForm.Click
        LogForm.Close()
        cmdMainOpenLogForm.Enabled = True
        cmdMainCloseLogForm.Enabled = False
    End Sub

End Class
