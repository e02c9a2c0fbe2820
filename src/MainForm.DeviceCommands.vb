' Connects form buttons and a periodic timer to the HDMOD1 device object, so the user can read and
' write groups of device settings and see them in form controls. Each handler follows the same
' steps: check the adapter, post a wait message, clear HDMOD1.strMessages, call a device method
' that returns Boolean, and on False jump to the CommErr label to show failure. Apply handlers
' copy the controls into a *2Apply staging structure and send it. They then re-run the matching
' Get handler, so the controls show what the device reports back. The shared booGlobalError flag
' carries a read failure out of nested handler calls: the Get handlers set it, and the Apply,
' GetAll and monitor paths check it and reset it.
Imports System.Threading
Imports System.IO


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one monitoring pass, chosen by MonitorType, which the start buttons set before they
    ''' enable MonitorTimer. Unknown MonitorType values do nothing.
    ''' </summary>
    Private Sub MonitorTimerEvent(ByVal myObject As Object, ByVal myEventArgs As System.EventArgs)

        Select Case MonitorType

            ' Passes myObject on as sender, and myObject is none of the individual read buttons,
            ' so only GetAll posts a done message. The pass counter goes up even when a read
            ' failed; GetAll counts failures in intGlobalErrorCounter, which is shown next to it.
            Case "Full"
                cmdHDMOD1_GetAll_Click(myObject, myEventArgs)
                intMonitorCounter += 1
                txtMainMonitorCounter.Text = CStr(intMonitorCounter)
                txtMainMonitorErrorCounter.Text = CStr(intGlobalErrorCounter)
            Case "Normal"
                ' Reads only the Tx and TS groups and updates neither counter.
                cmdHDMOD1_GetTx_Click(myObject, myEventArgs)
                cmdHDMOD1_GetTS_Click(myObject, myEventArgs)
            Case "38400"  'This is special case for GaN Power @38400
                ' This mode goes straight to the device object with four empty arguments and
                ' bypasses the UI read handlers, so no controls or counters are refreshed here.
                HDMOD1.Monitor38400("", "", "", "")
        End Select

    End Sub

    ''' <summary>
    ''' Acts as a start/stop toggle: the first click enables the timer and the next one disables it.
    ''' The counters are reset on both clicks, so a restart counts from zero.
    ''' </summary>
    Private Sub cmdMainStartMonitorTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainStartMonitorTimer.Click

        MonitorType = "Full"
        intMonitorCounter = 0
        intGlobalErrorCounter = 0
        ' 10000 ms gives one full read every 10 seconds.
        MonitorTimer.Interval = 10000
        MonitorTimer.Enabled = Not (MonitorTimer.Enabled)
        ' The IIf is evaluated after the toggle, so the message reports the new state, e.g. "Run
        ' Monitor" right after enabling.
        MSG(IIf(MonitorTimer.Enabled, "Run Monitor", "Stop Monitor"), "Normal Monitoring", Color.Coral, True)

    End Sub

    Private Sub cmdMainStartMonitorTimer_38400_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainStartMonitorTimer_38400.Click

        'This function is used to perform two actions:
        '(a) Set the Adapter to 38400 Baud Rate
        '(b) Run Monitoring of a device

        MonitorType = "38400"
        ' Runs on every click, including the click that stops monitoring. Unlike the normal start
        ' button, this one leaves the pass and error counters untouched.
        HDMOD1.SetAdapter38400()

        MonitorTimer.Interval = 10000
        MonitorTimer.Enabled = Not (MonitorTimer.Enabled)
        MSG(IIf(MonitorTimer.Enabled, "Run Monitor", "Stop Monitor"), "Monitoring @ 38400", Color.Coral, True)

    End Sub

    ''' <summary>
    ''' Reads the transmitter settings and fills the Tx controls. ApplyTx and the monitor paths also
    ''' call it, so on success it only posts "done" when its own button is the sender.
    ''' </summary>
    Private Sub cmdHDMOD1_GetTx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_GetTx.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        booGlobalError = False
        ' Clearing strMessages before the call means the messages box shows only text from this
        ' exchange; it is copied to the box again after a successful read.
        MSG(strWait, "Reading Tx Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        '-------------------------------------
        If HDMOD1.GetTxSettings() = False Then GoTo CommErr
        '-------------------------------------

        cmbHDMOD1Gain.Text = HDMOD1.TxSettings.Gain.ToString
        cmbHDMOD1TxChannel.Text = HDMOD1.TxSettings.Channel.ToString
        txtHDMOD1TxFrequency.Text = HDMOD1.TxSettings.FrequencyMHz.ToString
        txtHDMOD1Messages.Text = HDMOD1.strMessages
        cmbHDMOD1Modulation.Text = HDMOD1.TxSettings.Modulation
        cmbHDMOD1Mode.Text = HDMOD1.TxSettings.Mode
        cmbHDMOD1GuardInterval.Text = HDMOD1.TxSettings.GuardInterval
        cmbHDMOD1CodeRate.Text = HDMOD1.TxSettings.CodeRate
        cmbHDMOD1Bandwidth.Text = HDMOD1.TxSettings.Bandwidth

        ' When called from GetAll, ApplyTx or the monitor, sender is a different object, so the
        ' caller decides whether to post the final message.
        If sender.Equals(cmdHDMOD1_GetTx) Then MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

' Setting the flag here is what lets GetAll and ApplyTx notice that this nested read failed.
CommErr:
        booGlobalError = True
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Sends the Tx controls to the device and reads them back. All seven fields must be non-empty,
    ''' otherwise nothing is sent.
    ''' </summary>
    Private Sub cmdHDMOD1_ApplyTx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_ApplyTx.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        If cmbHDMOD1TxChannel.Text = "" Or cmbHDMOD1Mode.Text = "" Or cmbHDMOD1Modulation.Text = "" Or cmbHDMOD1GuardInterval.Text = "" Or cmbHDMOD1CodeRate.Text = "" Or cmbHDMOD1Bandwidth.Text = "" Or cmbHDMOD1Gain.Text = "" Then
            AppErrMSG("Please fill all parameters.")
            Exit Sub
        End If

        MSG(strWait, "Applying Tx Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        ' Int floors the numeric text, so a channel typed as "3.9" is sent as 3; gain is converted
        ' the same way and the other fields go as text.
        HDMOD1.TxSettings2Apply.Channel = Int(cmbHDMOD1TxChannel.Text)
        HDMOD1.TxSettings2Apply.Mode = cmbHDMOD1Mode.Text
        HDMOD1.TxSettings2Apply.Modulation = cmbHDMOD1Modulation.Text
        HDMOD1.TxSettings2Apply.GuardInterval = cmbHDMOD1GuardInterval.Text
        HDMOD1.TxSettings2Apply.CodeRate = cmbHDMOD1CodeRate.Text
        HDMOD1.TxSettings2Apply.Bandwidth = cmbHDMOD1Bandwidth.Text
        HDMOD1.TxSettings2Apply.Gain = Int(cmbHDMOD1Gain.Text)

        '-------------------------------------
        If HDMOD1.ApplyTxSettings() = False Then GoTo CommErr
        '-------------------------------------

        cmdHDMOD1_GetTx_Click(sender, e)

        ' The read-back passes this handler's sender, so GetTx posts no done message of its own.
        ' If the read-back failed, GetTx has already shown the failure and set the flag, so done
        ' is skipped. The flag is then cleared so the next operation starts clean.
        If booGlobalError = False Then MSG(strDone, "", Color.YellowGreen, True)
        booGlobalError = False
        Exit Sub

' Only the apply step lands here; unlike the read handlers, this label leaves booGlobalError
' unchanged.
CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Reads the encoder/media settings into the media controls, using the same sender and flag
    ''' rules as GetTx.
    ''' </summary>
    Private Sub cmdHDMOD1_GetMedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_GetMedia.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        booGlobalError = False
        MSG(strWait, "Reading Encoder Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        '-------------------------------------
        If HDMOD1.GetMediaSettings() = False Then GoTo CommErr
        '-------------------------------------

        cmbHDMOD1AspectRatio.Text = HDMOD1.MediaSettings.AspectRatio
        cmbHDMOD1AudioBR.Text = HDMOD1.MediaSettings.AudioBR
        cmbHDMOD1AudioGain.Text = HDMOD1.MediaSettings.AudioGain
        cmbHDMOD1Source.Text = HDMOD1.MediaSettings.Source
        cmbHDMOD1AvrVideoBR.Text = HDMOD1.MediaSettings.AvrVideoBR
        cmbHDMOD1ENCMode.Text = HDMOD1.MediaSettings.EncMode
        cmbHDMOD1MaxVideoBR.Text = HDMOD1.MediaSettings.MaxVideoBR
        cmbHDMOD1AudioMode.Text = HDMOD1.MediaSettings.AudioMode

        ' HDCP_EN is numeric on the device side: 0 shows "HDCP OFF", 1 shows "HDCP ON", and any
        ' other value blanks the combo. ApplyMedia maps the two texts back to 0 and 1.
        Select Case HDMOD1.MediaSettings.HDCP_EN
            Case 0
                cmbHDMOD1HDCPMode.Text = "HDCP OFF"
            Case 1
                cmbHDMOD1HDCPMode.Text = "HDCP ON"
            Case Else
                cmbHDMOD1HDCPMode.Text = ""
        End Select

        If sender.Equals(cmdHDMOD1_GetMedia) Then MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        booGlobalError = True
        MSG(strFailed, "", Color.Coral, False)


    End Sub

    ''' <summary>
    ''' Only audio bitrate, source and max video bitrate must be filled; audio mode is sent even
    ''' when blank. The other media fields read by GetMedia are not sent.
    ''' </summary>
    Private Sub cmdHDMOD1_ApplyMedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_ApplyMedia.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        If cmbHDMOD1AudioBR.Text = "" Or cmbHDMOD1Source.Text = "" Or cmbHDMOD1MaxVideoBR.Text = "" Then
            AppErrMSG("Please fill all parameters.")
            Exit Sub
        End If

        MSG(strWait, "Applying Media Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        HDMOD1.MediaSettings2Apply.AudioBR = cmbHDMOD1AudioBR.Text
        HDMOD1.MediaSettings2Apply.Source = cmbHDMOD1Source.Text
        HDMOD1.MediaSettings2Apply.MaxVideoBR = cmbHDMOD1MaxVideoBR.Text

        ' If the HDCP combo is blank or holds other text, HDCP_EN is not assigned and the staging
        ' structure keeps whatever value it held before.
        Select Case cmbHDMOD1HDCPMode.Text
            Case "HDCP ON"
                HDMOD1.MediaSettings2Apply.HDCP_EN = 1
            Case "HDCP OFF"
                HDMOD1.MediaSettings2Apply.HDCP_EN = 0
        End Select

        HDMOD1.MediaSettings2Apply.AudioMode = cmbHDMOD1AudioMode.Text
        '-------------------------------------
        If HDMOD1.ApplyMediaSettings() = False Then GoTo CommErr
        '-------------------------------------

        cmdHDMOD1_GetMedia_Click(sender, e)

        ' Same completion rule as ApplyTx: done is shown only if the read-back succeeded, and the
        ' flag is always cleared afterwards.
        If booGlobalError = False Then MSG(strDone, "", Color.YellowGreen, True)
        booGlobalError = False
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Reads the transport-stream identifiers, PIDs, LCN settings and names into the TS controls;
    ''' the "Normal" monitor mode also calls it.
    ''' </summary>
    Private Sub cmdHDMOD1_GetTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_GetTS.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        booGlobalError = False
        MSG(strWait, "Reading TS Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        '-------------------------------------
        If HDMOD1.GetTSSettings() = False Then GoTo CommErr
        '-------------------------------------

        txtHDMOD1ONID.Text = HDMOD1.TSSettings.ONETIDdec
        txtHDMOD1NID.Text = HDMOD1.TSSettings.NETIDdec
        txtHDMOD1OTSID.Text = HDMOD1.TSSettings.TSIDdec
        txtHDMOD1ServiceID.Text = HDMOD1.TSSettings.ServiceIDdec

        ' The LCN value, its enable flag and its provider are shown as separate controls, and
        ' ApplyTS sends each one back separately.
        txtHDMOD1LCN.Text = HDMOD1.TSSettings.LCN
        cmbHDMOD1LCNEn.Text = HDMOD1.TSSettings.LCNEN
        cmbHDMOD1LCNProvider.Text = HDMOD1.TSSettings.LCNProvider

        txtHDMOD1PMTPID.Text = HDMOD1.TSSettings.PMTPIDdec
        txtHDMOD1VideoPID.Text = HDMOD1.TSSettings.VideoPIDdec
        txtHDMOD1AudioPID.Text = HDMOD1.TSSettings.AudioPIDdec

        txtHDMOD1ServiceName.Text = HDMOD1.TSSettings.ServiceName
        txtHDMOD1NETName.Text = HDMOD1.TSSettings.NETName
        txtHDMOD1ProviderName.Text = HDMOD1.TSSettings.ProviderName

        If sender.Equals(cmdHDMOD1_GetTS) Then MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        booGlobalError = True
        MSG(strFailed, "", Color.Coral, False)


    End Sub

    ''' <summary>
    ''' Sends all thirteen TS fields, which must all be non-empty. The values are copied as text
    ''' with no numeric check here, so any range checking is left to ApplyTSSettings or the device.
    ''' </summary>
    Private Sub cmdHDMOD1_ApplyTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_ApplyTS.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------


        If txtHDMOD1ONID.Text = "" Or txtHDMOD1NID.Text = "" Or txtHDMOD1OTSID.Text = "" Or txtHDMOD1ServiceID.Text = "" Or txtHDMOD1LCN.Text = "" Or cmbHDMOD1LCNEn.Text = "" Or cmbHDMOD1LCNProvider.Text = "" Or txtHDMOD1PMTPID.Text = "" Or txtHDMOD1VideoPID.Text = "" Or txtHDMOD1AudioPID.Text = "" Or txtHDMOD1ServiceName.Text = "" Or txtHDMOD1NETName.Text = "" Or txtHDMOD1ProviderName.Text = "" Then
            AppErrMSG("Please fill all parameters.")
            Exit Sub
        End If

        MSG(strWait, "Applying TS Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        HDMOD1.TSSettings2Apply.ONETIDdec = txtHDMOD1ONID.Text
        HDMOD1.TSSettings2Apply.NETIDdec = txtHDMOD1NID.Text
        HDMOD1.TSSettings2Apply.TSIDdec = txtHDMOD1OTSID.Text
        HDMOD1.TSSettings2Apply.ServiceIDdec = txtHDMOD1ServiceID.Text

        HDMOD1.TSSettings2Apply.LCN = txtHDMOD1LCN.Text
        HDMOD1.TSSettings2Apply.LCNEN = cmbHDMOD1LCNEn.Text
        HDMOD1.TSSettings2Apply.LCNProvider = cmbHDMOD1LCNProvider.Text

        HDMOD1.TSSettings2Apply.PMTPIDdec = txtHDMOD1PMTPID.Text
        HDMOD1.TSSettings2Apply.VideoPIDdec = txtHDMOD1VideoPID.Text
        HDMOD1.TSSettings2Apply.AudioPIDdec = txtHDMOD1AudioPID.Text

        HDMOD1.TSSettings2Apply.ServiceName = txtHDMOD1ServiceName.Text
        HDMOD1.TSSettings2Apply.NETName = txtHDMOD1NETName.Text
        HDMOD1.TSSettings2Apply.ProviderName = txtHDMOD1ProviderName.Text

        '-------------------------------------
        If HDMOD1.ApplyTSSettings() = False Then GoTo CommErr
        '-------------------------------------

        cmdHDMOD1_GetTS_Click(sender, e)

        ' Same completion rule as the other apply handlers, with GetTS doing the read-back.
        If booGlobalError = False Then MSG(strDone, "", Color.YellowGreen, True)
        booGlobalError = False
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Reads status, software version and serial number in that order. The first call that fails
    ''' stops the rest, and the controls are only updated if all three succeed.
    ''' </summary>
    Private Sub cmdHDMOD1_GetSYS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_GetSYS.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        booGlobalError = False
        MSG(strWait, "Reading SYS Settings", Color.Coral, True)

        HDMOD1.strMessages = ""
        txtHDMOD1Messages.Text = HDMOD1.strMessages

        '-------------------------------------
        If HDMOD1.GetSysStatus() = False Then GoTo CommErr
        If HDMOD1.GetSWVersion() = False Then GoTo CommErr
        If HDMOD1.GetSerialNumber() = False Then GoTo CommErr
        '-------------------------------------

        txtHDMOD1SysStatus.Text = HDMOD1.SYSSettings.CurrentMode

        txtHDMOD1Model.Text = HDMOD1.SYSSettings.Model
        ' Both firmware parts are joined with " - " into a single text box.
        txtHDMOD1FWVer.Text = HDMOD1.SYSSettings.FWVer1 + " - " + HDMOD1.SYSSettings.FWVer2
        txtHDMOD1SWVer.Text = HDMOD1.SYSSettings.SWVer
        txtHDMOD1SerialNo.Text = HDMOD1.SYSSettings.SerialNumber

        Dim intPos As Integer

        ' InStr is 1-based and Left keeps the dot. For SWVer "1.05", intPos is 2 and the slice is
        ' "1.", which CInt reads as 1; that is below 2, so the update advice replaces the messages
        ' text.
        intPos = InStr(HDMOD1.SYSSettings.SWVer, ".")

        If intPos > 0 Then
            If CInt(Strings.Left(HDMOD1.SYSSettings.SWVer, intPos)) < 2 Then
                txtHDMOD1Messages.Text = "This product has an old SW version, it is highly recommended to update it!" + ControlChars.NewLine + _
                                        "Please contact your supplier for details."
            End If
        End If

        ' Takes the last two characters of FWVer1 as a revision number, but only when FWVer1 is
        ' longer than 3 characters; otherwise, or when those characters are not numeric, the
        ' revision is 0. For example, "AB45" gives 45.
        Dim strFirmwareRevASCII As String = IIf(Len(HDMOD1.SYSSettings.FWVer1) > 3, Strings.Right(HDMOD1.SYSSettings.FWVer1, 2), "0")
        Dim intFirmwareRev As Integer = If(IsNumeric(strFirmwareRevASCII), CInt(Int(strFirmwareRevASCII)), 0)

        ' Above 43 the HDCP controls are always shown. At 43 or below they are shown only when
        ' strGUIMODE is "Full Access". The HDCP note label is only set in the else branch and
        ' otherwise keeps its previous visibility.
        If intFirmwareRev > 43 Then
            lblHDMOD1HDCPMode.Visible = True
            cmbHDMOD1HDCPMode.Visible = True
        Else
            lblHDMOD1HDCPMode.Visible = (strGUIMODE = "Full Access")
            cmbHDMOD1HDCPMode.Visible = (strGUIMODE = "Full Access")
            lblHDMOD1HDCPNote.Visible = (strGUIMODE = "Full Access")
        End If

        If sender.Equals(cmdHDMOD1_GetSYS) Then MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        booGlobalError = True
        MSG(strFailed, "", Color.Coral, False)


    End Sub

    ''' <summary>
    ''' Writes only the serial number from the text box. After a successful write it calls the
    ''' disconnect handler, so later commands need a new connection.
    ''' </summary>
    Private Sub cmdHDMOD1_ApplySYS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_ApplySYS.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Applying SYS Settings", Color.Coral, True)

        ' The value is written straight into the read structure SYSSettings, not into a *2Apply
        ' staging structure as the other groups use.
        HDMOD1.SYSSettings.SerialNumber = txtHDMOD1SerialNo.Text

        '-------------------------------------
        If HDMOD1.ApplySerialNumber() = False Then GoTo CommErr
        '-------------------------------------

        cmdMainDisconnect_Click(sender, e)

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Runs the four group reads in order. Each step is guarded by the flag, so the first failure
    ''' skips the remaining reads.
    ''' </summary>
    Private Sub cmdHDMOD1_GetAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_GetAll.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        ' A failure left from an earlier single read must not skip this run.
        booGlobalError = False
        If booGlobalError = False Then cmdHDMOD1_GetTx_Click(sender, e)
        If booGlobalError = False Then cmdHDMOD1_GetMedia_Click(sender, e)
        If booGlobalError = False Then cmdHDMOD1_GetTS_Click(sender, e)
        If booGlobalError = False Then cmdHDMOD1_GetSYS_Click(sender, e)

        ' This is the only place that adds to intGlobalErrorCounter; the Full monitor mode
        ' displays it. The flag is cleared afterwards so the next pass starts clean.
        If booGlobalError = False Then MSG(strDone, "", Color.YellowGreen, True) Else intGlobalErrorCounter += 1
        booGlobalError = False

    End Sub

    ''' <summary>
    ''' Sends a reset command with no parameters from the form and no read-back afterwards.
    ''' </summary>
    Private Sub cmdHDMOD1_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_Reset.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Applying Tx Settings", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.ApplyReset() = False Then GoTo CommErr
        '-------------------------------------

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Same pattern as the reset handler, passing 2 to ApplyReboot; the update handler below passes
    ''' 1.
    ''' </summary>
    Private Sub cmdHDMOD1_Reboot_Defaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_Reboot_Defaults.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Applying Reboot Defaults", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.ApplyReboot(2) = False Then GoTo CommErr
        '-------------------------------------

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Differs from the defaults handler only in the argument to ApplyReboot and in the wait text.
    ''' </summary>
    Private Sub cmdHDMOD1_Reboot_Update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_Reboot_Update.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Applying Reboot Update", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.ApplyReboot(1) = False Then GoTo CommErr
        '-------------------------------------

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Asks for confirmation first, because the device parameters are overwritten; Cancel,
    ''' including closing the box, leaves the device untouched.
    ''' </summary>
    Private Sub cmdHDMOD1_FactorySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_FactorySettings.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        Dim yn As Integer
        yn = MsgBox("Are you sure you want default parameters to be uploaded to the device?" + ControlChars.NewLine + "All existing parameters will be overwritten!", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Warning")
        If yn = MsgBoxResult.Cancel Then Exit Sub

        MSG(strWait, "Applying Factory Defaults. This action takes some time to complete.", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.ApplyFactoryDefaults() = False Then GoTo CommErr
        '-------------------------------------

        Select Case strCompany
            Case "MIRONO Production"
                cmdHDMOD1_ApplySYS_Click(sender, e)
            Case Else
                cmdHDMOD1_GetAll_Click(sender, e)
        End Select

        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Shows manual update steps in the messages box, then, once confirmed, disconnects and
    ''' launches the external bootloader program at strBootloaderPathName.
    ''' </summary>
    Private Sub cmdHDMOD1_SWUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_SWUpdate.Click

        Dim intReturnCode As Integer = 0
        txtHDMOD1Messages.Text = "SW Update Instructions" + ControlChars.NewLine + _
                                 "-----------------------" + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Make sure that the version of available update file is higher than the current version already installed into the device." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Take a note of the device current operation setting (e.g. Channel, Program Name e.t.c.)." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Turn-off the device." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "If not already connected, connect the device to this computer by means of  a USB cable." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Turn-on the device while pressing the Profile button for at least 3 sec." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Tick the 'Enable' checkbox in the USB pane of the Bootloader Application." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Press the 'Connect' and then the 'Load Hex File' soft bottons." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "After selecting the update file, press the 'Erase - Program - Verify' soft button." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "When the SW update is succesfully completed, close the PIC32 Bootloader Application." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Turn-off and then on the device." + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Press the 'Connect' soft button of the main application and apply 'Factory Defaults.'" + ControlChars.NewLine + _
                                 ControlChars.NewLine + _
                                 "Restore the desirable operation settings."

        Dim yn As Integer
        yn = MsgBox("You are about to perform a SW update." + ControlChars.NewLine + _
                    "If you proceed, the Bootloader Application will be launched." + ControlChars.NewLine + _
                    "Please follow the instructions found in the Notes Board, at the right side of main window.", _
        MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "SW Update")
        ' Any answer other than OK, including closing the box, exits before anything is
        ' disconnected or launched.
        If yn <> MsgBoxResult.Ok Then Exit Sub

        cmdMainDisconnect_Click(sender, e)

        ' Shell returns the new process ID. If the launch raises an error, Resume Next skips the
        ' assignment, intReturnCode stays 0 and the not-found message is shown.
        On Error Resume Next
        intReturnCode = Shell(strBootloaderPathName, AppWinStyle.NormalFocus, False)
        If intReturnCode = 0 Then
            MsgBox("The PIC32 Bootloader Application (PIC32UBL.exe) was not found!" + ControlChars.NewLine + "Please make sure that this file exists in the same folded with the main application.", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Reads one register whose address is taken as typed from the address box; the value box shows
    ''' whatever strValue holds after a successful call.
    ''' </summary>
    Private Sub cmdHDMOD1CalibrRegRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1CalibrRegRead.Click

        Dim strValue As String = ""

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Reading a MOD Register.", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.ReadModRegister(txtHDMOD1CalibrRegAddress.Text, strValue) = False Then GoTo CommErr
        '-------------------------------------

        txtHDMOD1CalibrRegValue.Text = strValue
        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Writes the value box's text to the register named in the address box, both sent as typed,
    ''' with no read-back.
    ''' </summary>
    Private Sub cmdHDMOD1CalibrRegWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1CalibrRegWrite.Click

        '-------------------------------------
        If CheckAdapter() = False Then Exit Sub
        '-------------------------------------

        MSG(strWait, "Writing a MOD Register.", Color.Coral, True)

        '-------------------------------------
        If HDMOD1.WriteModRegister(txtHDMOD1CalibrRegAddress.Text, txtHDMOD1CalibrRegValue.Text) = False Then GoTo CommErr
        '-------------------------------------

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub

CommErr:
        MSG(strFailed, "", Color.Coral, False)

    End Sub

    ''' <summary>
    ''' Calls the shared calibration read handler three times and passes a different button as
    ''' sender each time, so it runs as if each of those buttons had been clicked. The calls are not
    ''' guarded, so a failure in one does not stop the others.
    ''' </summary>
    Private Sub cmdHDMOD1_Cx_Get_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_Cx_Get.Click

        cmdHDMOD1_Calibration_Get_Click(cmdHDMOD1_C1_Get, e)
        cmdHDMOD1_Calibration_Get_Click(cmdHDMOD1_C2_Get, e)
        cmdHDMOD1_Calibration_Get_Click(cmdHDMOD1_C3_Get, e)

    End Sub


End Class
