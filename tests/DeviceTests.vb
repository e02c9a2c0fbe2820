Imports Xunit

''' <summary>Connect, Disconnect and the four settings groups against the modulator stand-in.</summary>
<Collection("App")>
Public Class DeviceTests

    <Fact>
    Public Sub ConnectReadsAllSettings()
        ' Ui starts the program on first use and runs these steps synchronously on its UI thread,
        ' so each click below finishes, serial exchange included, before the next line runs.
        Ui(Sub(F)
               Connect(F)
               ' Disconnecting and connecting again makes the connect sequence run and log within
               ' this test, whatever state earlier tests left; Connect has already cleared the
               ' log.
               F.cmdMainDisconnect.PerformClick()
               F.cmbMainComPort.Text = strPort
               F.cmdMainConnect.PerformClick()
               Assert.Equal("Connected", F.lblMainAdapterStatus.Text)
               Assert.Equal("Done", F.lblMainMSG.Text)
               ' These values come from the stub's starting blocks, which Connect restores through
               ' FactoryDefaults, so they hold however earlier tests changed the device.
               Assert.Equal("22", F.cmbHDMOD1TxChannel.Text)
               Assert.Equal("HDMI", F.cmbHDMOD1Source.Text)
               Assert.Equal("DVProbe NET", F.txtHDMOD1NETName.Text)
               Assert.Equal("000000012345", F.txtHDMOD1SerialNo.Text)
               For Each strCommand In {"00", "01", "02", "04", "80", "85"}
                   ' The length field counts the data bytes after the command: the four settings
                   ' reads send one data byte and log 0001, while the version read 80 and the
                   ' serial read 85 send none and log 0000.
                   Assert.Contains("Command to " & strPort & ": 02000" & If(strCommand = "80" Or strCommand = "85", "0", "1") & strCommand, Log.Text)
                   Assert.Contains("Response: 02", Log.Text)
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectClosesTheLink()
        Ui(Sub(F)
               Connect(F)
               F.cmdMainDisconnect.PerformClick()
               Assert.Equal("Not Connected", F.lblMainAdapterStatus.Text)
               Assert.True(F.cmdMainConnect.Enabled)
               Assert.False(F.cmdMainDisconnect.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub TxSettingsGetAndApply()
        Ui(Sub(F)
               Connect(F)
               ' With the channel blanked first, the 22 asserted next can only come from the Get
               ' reply.
               F.cmbHDMOD1TxChannel.Text = ""
               F.cmdHDMOD1_GetTx.PerformClick()
               Assert.Equal({"22", "482", "8MHz", "QAM-64", "8k", "1/8", "3/4", "2"},
                            {F.cmbHDMOD1TxChannel.Text, F.txtHDMOD1TxFrequency.Text, F.cmbHDMOD1Bandwidth.Text, F.cmbHDMOD1Modulation.Text,
                             F.cmbHDMOD1Mode.Text, F.cmbHDMOD1GuardInterval.Text, F.cmbHDMOD1CodeRate.Text, F.cmbHDMOD1Gain.Text})
               F.cmbHDMOD1TxChannel.Text = "30"
               F.cmbHDMOD1CodeRate.Text = "5/6"
               F.cmdHDMOD1_ApplyTx.PerformClick()
               ' Command 40 carries 0x21 = 33 data bytes; 0854D0 is 546000, the 546 the frequency
               ' box shows afterwards, in the place where the starting block holds 075AD0, 482000,
               ' for channel 22.
               Assert.Contains(": 020021400008000854D0", Log.Text)
               ' Applying Tx is followed by command 45 with the six data bytes 000100000000, the
               ' same frame the Reboot Update button sends.
               Assert.Contains(": 0200064500010000000003", Log.Text)
               Assert.Equal({"30", "546", "5/6", "Done"}, {F.cmbHDMOD1TxChannel.Text, F.txtHDMOD1TxFrequency.Text, F.cmbHDMOD1CodeRate.Text, F.lblMainMSG.Text})
           End Sub)
    End Sub

    <Fact>
    Public Sub TxMode4kReadsBack()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_GetTx.PerformClick()
               F.cmbHDMOD1Mode.Text = "4k"
               F.cmdHDMOD1_ApplyTx.PerformClick()
               ' Setting the box to 2k before the Get means the 4k asserted can only come from the
               ' Tx block the stub stored on the write.
               F.cmbHDMOD1Mode.Text = "2k"
               F.cmdHDMOD1_GetTx.PerformClick()
               Assert.Equal("4k", F.cmbHDMOD1Mode.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub InvalidGuardIntervalIsNamedOnTheNotesBoard()
        Ui(Sub(F)
               Connect(F)
               ' Byte 9 of the Tx block (characters 18 and 19) becomes 09, which the program
               ' reports as an invalid guard interval; the code rate going from 1/2 back to 3/4
               ' shows the block's other fields are still decoded.
               Device.shexTx = Device.shexTx.Substring(0, 18) & "09" & Device.shexTx.Substring(20)
               F.cmbHDMOD1CodeRate.Text = "1/2"
               F.cmdHDMOD1_GetTx.PerformClick()
               Assert.Contains("invalid Guard Interval", F.txtHDMOD1Messages.Text)
               Assert.Equal("3/4", F.cmbHDMOD1CodeRate.Text)
               ' Later tests share this device, so its settings are restored here as well as by
               ' their own Connect.
               Device.FactoryDefaults()
           End Sub)
    End Sub

    <Fact>
    Public Sub EncoderSettingsGetAndApply()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_GetMedia.PerformClick()
               Assert.Equal({"HDMI", "16000", "192", "AAC", "HDCP OFF"},
                            {F.cmbHDMOD1Source.Text, F.cmbHDMOD1MaxVideoBR.Text, F.cmbHDMOD1AudioBR.Text, F.cmbHDMOD1AudioMode.Text, F.cmbHDMOD1HDCPMode.Text})
               ' The stub keeps the data of a 41 write as it stands and returns it on the next 01
               ' read, so 128 survives the blank-and-read round trip.
               F.cmbHDMOD1AudioBR.Text = "128"
               F.cmdHDMOD1_ApplyMedia.PerformClick()
               F.cmbHDMOD1AudioBR.Text = ""
               F.cmdHDMOD1_GetMedia.PerformClick()
               Assert.Equal("128", F.cmbHDMOD1AudioBR.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub MultiplexerSettingsGetAndApply()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_GetTS.PerformClick()
               Assert.Equal({"DVProbe NET", "DVProbe", "Stand-in", "1", "256", "257", "258", "1", "Enable", "EICTA/Europe"},
                            {F.txtHDMOD1NETName.Text, F.txtHDMOD1ServiceName.Text, F.txtHDMOD1ProviderName.Text, F.txtHDMOD1ServiceID.Text,
                             F.txtHDMOD1PMTPID.Text, F.txtHDMOD1VideoPID.Text, F.txtHDMOD1AudioPID.Text, F.txtHDMOD1LCN.Text,
                             F.cmbHDMOD1LCNEn.Text, F.cmbHDMOD1LCNProvider.Text})
               F.txtHDMOD1ServiceName.Text = "Channel Two"
               F.txtHDMOD1ServiceID.Text = "7"
               F.cmdHDMOD1_ApplyTS.PerformClick()
               F.txtHDMOD1ServiceName.Text = ""
               F.cmdHDMOD1_GetTS.PerformClick()
               Assert.Equal({"Channel Two", "7", "Done"}, {F.txtHDMOD1ServiceName.Text, F.txtHDMOD1ServiceID.Text, F.lblMainMSG.Text})
           End Sub)
    End Sub

    <Fact>
    Public Sub InvalidMultiplexerEntryIsListedAndNothingSent()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_GetTS.PerformClick()
               ' With the log cleared after the Get, any Command to line could only come from
               ' Apply; a PMT PID of 20 is refused before any frame is sent.
               Log.Text = ""
               F.txtHDMOD1PMTPID.Text = "20"
               F.cmdHDMOD1_ApplyTS.PerformClick()
               Assert.Contains("Invalid PMT PID.", F.txtHDMOD1Messages.Text)
               Assert.DoesNotContain("Command to", Log.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub SystemGetShowsOldSoftwareAdvice()
        Ui(Sub(F)
               Connect(F)
               ' Connect resets the version to 2.10 before every test; changing it after
               ' connecting makes the Get read 1.50 through command 80, which brings up the
               ' old-version advice.
               Device.strSWVersion = "1.50"
               F.cmdHDMOD1_GetSYS.PerformClick()
               ' The model box ends in Chr(0) characters, so they are trimmed before comparing.
               Assert.Equal({"Playing...", "IT9919", "1.4.43 - 01.75", "1.50", "000000012345"},
                            {F.txtHDMOD1SysStatus.Text, F.txtHDMOD1Model.Text.TrimEnd(Chr(0)), F.txtHDMOD1FWVer.Text, F.txtHDMOD1SWVer.Text, F.txtHDMOD1SerialNo.Text})
               Assert.Contains("old SW version", F.txtHDMOD1Messages.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub SystemApplyWritesLotNumber()
        Ui(Sub(F)
               Connect(F)
               ' Full Access enables the system Apply button, which Customer mode disables.
               SetMode(F, "%xts5")
               F.txtHDMOD1SerialNo.Text = "54321"
               F.cmdHDMOD1_ApplySYS.PerformClick()
               ' After the serial number is written the program drops the link, so Connect is
               ' clicked again to read the number back.
               Assert.Equal("Not Connected", F.lblMainAdapterStatus.Text)
               F.cmdMainConnect.PerformClick()
               ' The five digits typed come back left-padded with zeros to twelve characters, the
               ' width of the starting number.
               Assert.Equal("000000054321", F.txtHDMOD1SerialNo.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub GetAllRefreshesEveryGroup()
        Ui(Sub(F)
               Connect(F)
               ' One box from each of the Tx, encoder, multiplexer and system groups is blanked,
               ' so each value asserted below shows that its group was read again.
               For Each Box As System.Windows.Forms.Control In {F.cmbHDMOD1TxChannel, F.cmbHDMOD1AudioBR, F.txtHDMOD1NETName, F.txtHDMOD1SWVer}
                   Box.Text = ""
               Next
               F.cmdHDMOD1_GetAll.PerformClick()
               Assert.Equal({"22", "192", "DVProbe NET", "2.10", "Done"},
                            {F.cmbHDMOD1TxChannel.Text, F.cmbHDMOD1AudioBR.Text, F.txtHDMOD1NETName.Text, F.txtHDMOD1SWVer.Text, F.lblMainMSG.Text})
           End Sub)
    End Sub

End Class
