Imports Xunit

''' <summary>
''' The App collection shares one program instance and stub through AppFixture, which closes both
''' after the last test.
''' </summary>
<Collection("App")>
Public Class StartTests

    <Fact>
    Public Sub StartShowsBrandingChannelsAndCustomerMode()
        Ui(Sub(F)
               Assert.Equal("PELROMEX", F.Text)
               Assert.Equal("HD Modulator", F.TabCtrl.TabPages("tabBasic").Text)
               ' Channels 5 to 12 fill items 0 to 7 and channels 21 to 69 fill items 8 to 56: 8
               ' plus 49 is 57.
               Assert.Equal(57, F.cmbHDMOD1TxChannel.Items.Count)
               Assert.Equal(5, F.cmbHDMOD1TxChannel.Items(0))
               Assert.Equal(12, F.cmbHDMOD1TxChannel.Items(7))
               Assert.Equal(21, F.cmbHDMOD1TxChannel.Items(8))
               Assert.Equal(69, F.cmbHDMOD1TxChannel.Items(56))
               ' AtStart is captured in Harness.Start before any test runs; it joins the mode, the
               ' adapter status and the visibility of the Reboot Defaults and log buttons.
               Assert.Equal("Customer Not Connected False False", AtStart)
           End Sub)
    End Sub

    <Fact>
    Public Sub PasswordGivesFullAccessAndAnythingElseCustomer()
        Ui(Sub(F)
               ' SetMode double-clicks the adapter status label, and the Dialog types the password
               ' into the box that opens.
               SetMode(F, "%xts5")
               Assert.Equal("Full Access", DVProbe.strGUIMODE)
               Assert.True(F.cmdHDMOD1_Reboot_Defaults.Visible)
               ' Visible reads false for a control on a tab page that is not shown, so the tab is
               ' selected before each visibility check.
               F.TabCtrl.SelectedTab = F.tabAbout
               Assert.True(F.gbxCalibrate.Visible)
               Assert.True(F.cmdHDMOD1_ApplySYS.Enabled)
               SetMode(F, "wrong")
               Assert.Equal("Customer", DVProbe.strGUIMODE)
               Assert.False(F.gbxCalibrate.Visible)
               F.TabCtrl.SelectedTab = F.tabBasic
               Assert.False(F.cmdHDMOD1_Reboot_Defaults.Visible)
               Assert.False(F.cmdMainStartMonitorTimer.Visible)
               Assert.False(F.cmdHDMOD1_ApplySYS.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub LogWindowOpensClearsAndCloses()
        Ui(Sub(F)
               Connect(F)
               SetMode(F, "%xts5")
               F.cmdMainOpenLogForm.PerformClick()
               Assert.True(DVProbe.My.Forms.LogForm.Visible)
               Assert.False(F.cmdMainOpenLogForm.Enabled)
               Assert.True(F.cmdMainCloseLogForm.Enabled)
               F.cmdHDMOD1_GetAll.PerformClick()
           End Sub)
        ' The log box takes the focus and scrolls while the window handles its messages, between these steps.
        Ui(Sub(F) Log.Focus())
        Ui(Sub(F)
               ' Everything selected, the caret and the view at the end, as Ctrl+A leaves them.
               Log.SelectionStart = 0
               Log.SelectionLength = Log.TextLength
               Log.ScrollToCaret()
               Dim strBefore As String = Log.Text
               F.cmdHDMOD1_GetSYS.PerformClick()
               ' The log keeps its earlier text even with everything selected: new lines go after
               ' it rather than replacing the selection.
               Assert.StartsWith(strBefore, Log.Text)
               Assert.Contains("Command to " & strPort & ": 02000104", Log.Text.Substring(strBefore.Length))
               ' ReportLine writes to the same log box.
               DVProbe.AuxModule.ReportLine("a line")
               Assert.Contains("a line", Log.Text)
               DVProbe.My.Forms.LogForm.cmdClearLog.PerformClick()
               Assert.Equal("", Log.Text)
               F.cmdMainCloseLogForm.PerformClick()
               Assert.True(F.cmdMainOpenLogForm.Enabled)
               Assert.False(F.cmdMainCloseLogForm.Enabled)
           End Sub)
        ' This runs after the last Ui block: closing the log window removes it from the open
        ' forms.
        Assert.DoesNotContain(System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form), Function(W) TypeOf W Is DVProbe.LogForm)
    End Sub

    <Fact>
    Public Sub PortWithoutComIsRefused()
        Ui(Sub(F)
               If F.lblMainAdapterStatus.Text = "Connected" Then F.cmdMainDisconnect.PerformClick()
               ' The port name lacks COM, unlike strPort; the connect is refused with an error box
               ' that the Dialog answers with OK.
               F.cmbMainComPort.Text = "/tmp/dvprobe-test-port"
               Dim D As New Dialog("OK")
               F.cmdMainConnect.PerformClick()
               Assert.Contains("Cannot Open / Configure Communication Port", D.Seen)
               Assert.Equal("Not Connected", F.lblMainAdapterStatus.Text)
           End Sub)
    End Sub

End Class
