Imports System.Threading
Imports Xunit

''' <summary>Maintenance, calibration and monitoring jobs against the modulator stand-in.</summary>
<Collection("App")>
Public Class MaintenanceTests

    <Fact>
    Public Sub FactoryDefaultsRestoreStartingSettingsAfterConfirm()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_GetMedia.PerformClick()
               F.cmbHDMOD1AudioBR.Text = "128"
               ' Changing the audio rate first gives the defaults something visible to restore.
               F.cmdHDMOD1_ApplyMedia.PerformClick()
               Log.Text = ""
               ' The Dialog is created before the click because the confirmation box is modal: its
               ' timer ticks in the box's message loop on this thread and clicks OK, which lets
               ' PerformClick return.
               Dim D As New Dialog("OK")
               F.cmdHDMOD1_FactorySettings.PerformClick()
               ' Command 83 with no data makes the stub call FactoryDefaults.
               Dim intDefaults As Integer = Log.Text.IndexOf(": 0200008303")
               ' IndexOf returns -1 when a frame is missing, so the range 0 to intDefaults
               ' requires the reboot with mode 0002 to be logged, and before the 83 frame; the
               ' reboot with mode 0001 must come after it.
               Assert.InRange(Log.Text.IndexOf(": 0200064500020000000003"), 0, intDefaults)
               Assert.True(Log.Text.IndexOf(": 0200064500010000000003") > intDefaults)
               ' 192 is the audio rate in the stub's starting encoder block.
               Assert.Equal({"192", "Done"}, {F.cmbHDMOD1AudioBR.Text, F.lblMainMSG.Text})
           End Sub)
    End Sub

    <Fact>
    Public Sub FactoryDefaultsCancelledSendsNothing()
        Ui(Sub(F)
               Connect(F)
               Dim D As New Dialog("Cancel")
               F.cmdHDMOD1_FactorySettings.PerformClick()
               Assert.Contains("Are you sure", D.Seen)
               ' Connect cleared the log, so an empty log shows the cancelled box sent no frame.
               Assert.DoesNotContain("Command to", Log.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub ResetSystemPollsUntilDone()
        Ui(Sub(F)
               Connect(F)
               F.cmdHDMOD1_Reset.PerformClick()
               ' The stub answers 82 with result 00 at once, so the polling ends on the first
               ' reply.
               Assert.Contains(": 0200008203", Log.Text)
               Assert.Equal("Done", F.lblMainMSG.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub RebootDefaultsAndUpdateSendTheirModes()
        Ui(Sub(F)
               Connect(F)
               ' The Reboot buttons are shown only in Full Access.
               SetMode(F, "%xts5")
               F.cmdHDMOD1_Reboot_Defaults.PerformClick()
               Assert.Contains(": 0200064500020000000003", Log.Text)
               Assert.Equal("Done", F.lblMainMSG.Text)
               F.cmdHDMOD1_Reboot_Update.PerformClick()
               Assert.Contains(": 0200064500010000000003", Log.Text)
               Assert.Equal("Done", F.lblMainMSG.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub RegisterWrittenReadsBack()
        Ui(Sub(F)
               ConnectOnCalibrate(F)
               ' F800 holds no value in the stub after FactoryDefaults, so the read can only
               ' return the written one.
               F.txtHDMOD1CalibrRegAddress.Text = "F800"
               F.txtHDMOD1CalibrRegValue.Text = "1234"
               F.cmdHDMOD1CalibrRegWrite.PerformClick()
               F.txtHDMOD1CalibrRegValue.Text = ""
               ' ReadRegisters returns each value low byte first, 3412 for 1234, and the program
               ' shows it as 1234.
               F.cmdHDMOD1CalibrRegRead.PerformClick()
               Assert.Equal("1234", F.txtHDMOD1CalibrRegValue.Text)
               Assert.Equal(&H1234, Device.Registers(&HF800))
               ' A refused write, with a result code below 10 hex, fails.
               Device.shexRegisterWriteResult = "01"
               F.cmdHDMOD1CalibrRegWrite.PerformClick()
               ' Connect does not reset the write result, so it is put back right after the click,
               ' before an assert can fail and leave later writes refused.
               Device.shexRegisterWriteResult = "00"
               Assert.Equal("Failed", F.lblMainMSG.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationApplyGetAndSteps()
        Ui(Sub(F)
               ConnectOnCalibrate(F)
               F.txtHDMOD1_DC_I.Text = "-16"
               F.cmdHDMOD1_DC_I_Apply.PerformClick()
               ' -16 is written as 1F0 hex, 496, which is 512 minus 16; one step of 5 up then
               ' gives 1F5, 501, that is 512 minus 11.
               Assert.Equal(&H1F0, Device.Registers(&HF763))
               F.txtHDMOD1_DC_I.Text = ""
               F.cmdHDMOD1_DC_I_Get.PerformClick()
               Assert.Equal("-16", F.txtHDMOD1_DC_I.Text)
               F.cmbHDMOD1_DC_Step.Text = "5"
               F.cmdHDMOD1_DC_I_Up.PerformClick()
               Assert.Equal(&H1F5, Device.Registers(&HF763))
               ' A step past full scale stops at the largest value.
               F.txtHDMOD1_DC_I.Text = "254"
               F.cmdHDMOD1_DC_I_Up.PerformClick()
               ' 254 plus 5 is held at 255 in both the box and the register.
               Assert.Equal({"255", "255"}, {F.txtHDMOD1_DC_I.Text, CStr(Device.Registers(&HF763))})
               F.cmbHDMOD1_Cx_Step.Text = "10"
               F.txtHDMOD1_C2.Text = "41"
               F.cmdHDMOD1_C2_Down.PerformClick()
               ' F754 starts at 29 hex, 41, so one step of 10 down writes 31.
               Assert.Equal(31, Device.Registers(&HF754))
               F.cmdHDMOD1_Cx_Get.PerformClick()
               ' C1 and C3 keep their starting values, 283 hex (643) and 27F hex (639).
               Assert.Equal({"643", "31", "639"}, {F.txtHDMOD1_C1.Text, F.txtHDMOD1_C2.Text, F.txtHDMOD1_C3.Text})
           End Sub)
    End Sub

    <Fact>
    Public Sub SineToneAndCofdmMode()
        Ui(Sub(F)
               ConnectOnCalibrate(F)
               F.cmdHDMOD1_SineMode.PerformClick()
               ' Sine mode writes 1 to F751 and COFDM mode writes 0; COFDM also sends command 90
               ' with no data.
               Assert.Equal(1, Device.Registers(&HF751))
               F.cmdHDMOD1_COFDMMode.PerformClick()
               Assert.Equal(0, Device.Registers(&HF751))
               Assert.Contains(": 0200009003", Log.Text)
               Assert.Equal("Done", F.lblMainMSG.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub MonitorsCountPassesAndLogMismatches()
        Ui(Sub(F)
               Connect(F)
               SetMode(F, "%xts5")
               F.cmdMainStartMonitorTimer.PerformClick()
           End Sub)
        ' The waits run outside Ui so the UI thread is free to fire the monitor's timer; 15
        ' seconds allow one pass, as the counter of 1 shows.
        Thread.Sleep(15000)
        Ui(Sub(F)
               F.cmdMainStartMonitorTimer.PerformClick()
               Assert.Equal({"1", "0", "Stop Monitor"}, {F.txtMainMonitorCounter.Text, F.txtMainMonitorErrorCounter.Text, F.lblMainMSG.Text})
               Log.Text = ""
               ' The 38400 monitor sends '#' frames, which the stub answers through Answer38400.
               F.cmdMainStartMonitorTimer_38400.PerformClick()
           End Sub)
        Thread.Sleep(12000)
        Ui(Sub(F)
               ' Nothing starting with Resp is logged while every reply matches.
               Assert.DoesNotContain("Resp", Log.Text)
               ' Clearing C1 makes the next register read differ from the earlier ones.
               Device.Registers(&HF752) = 0
           End Sub)
        Thread.Sleep(9500)
        Ui(Sub(F)
               F.cmdMainStartMonitorTimer_38400.PerformClick()
               ' The reply is 23, length 0F, the echoed 00, then 83, which is read command 03 with
               ' its top bit set, five zero bytes, length 06 for three registers, and 0000 for the
               ' cleared F752; 0F is the reply's 14 bytes plus one.
               Assert.Contains("Resp2 = 230F00830000000000060000", Log.Text)
               Assert.DoesNotContain("Resp1", Log.Text)
               F.cmdMainDisconnect.PerformClick()
           End Sub)
    End Sub

End Class
