Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, through its own entry point on one UI thread, with the modulator
''' stand-in on a pty pair, and runs each test's steps on that thread.
''' </summary>
Public Module Harness
    Public Const strPort As String = "/tmp/dvprobe-test-COM1"
    Public Device As ModulatorStub
    ' GUI mode, status and whether the engineering buttons show, as the program started.
    Public AtStart As String
    Private Window As Form
    Private Pair As Process

    Private Sub Start()
        If Window IsNot Nothing Then Exit Sub
        ' The program opens its tables and the bootloader from its own folder, as the start command runs it.
        Environment.CurrentDirectory = Path.GetDirectoryName(New Uri(GetType(DVProbe.MainForm).Assembly.CodeBase).LocalPath)
        Dim strDevicePort As String = "/tmp/dvprobe-test-modulator"
        File.Delete(strPort)
        File.Delete(strDevicePort)
        Pair = Process.Start("socat", "pty,raw,echo=0,link=" & strPort & " pty,raw,echo=0,link=" & strDevicePort)
        Do Until File.Exists(strPort) And File.Exists(strDevicePort)
            Thread.Sleep(100)
        Loop
        Device = New ModulatorStub
        Dim DeviceThread As New Thread(Sub() Device.Serve(strDevicePort))
        DeviceThread.IsBackground = True
        DeviceThread.Start()
        Dim UiThread As New Thread(Sub() GetType(DVProbe.MainForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Do Until Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).IsHandleCreated
            Thread.Sleep(100)
        Loop
        Window = Application.OpenForms(0)
        ' The window's handle can exist before its Load handler has run; that handler sets the status last.
        Do Until CStr(Window.Invoke(Function() DVProbe.My.Forms.MainForm.lblMainAdapterStatus.Text)) <> ""
            Thread.Sleep(100)
        Loop
        Window.Invoke(Sub() AtStart = String.Join(" ", DVProbe.strGUIMODE, DVProbe.My.Forms.MainForm.lblMainAdapterStatus.Text,
                                                  DVProbe.My.Forms.MainForm.cmdHDMOD1_Reboot_Defaults.Visible, DVProbe.My.Forms.MainForm.cmdMainOpenLogForm.Visible))
    End Sub

    ''' <summary>Runs the steps on the UI thread with the program's own MainForm instance.</summary>
    Public Sub Ui(ByVal Steps As Action(Of DVProbe.MainForm))
        Start()
        Window.Invoke(Sub() Steps(DVProbe.My.Forms.MainForm))
    End Sub

    Public Sub [Stop]()
        If Window Is Nothing Then Exit Sub
        Window.Invoke(Sub() Window.Close())
        Device.Close()
        Pair.Kill()
    End Sub

    Public Function Log() As TextBox
        Return DVProbe.My.Forms.LogForm.txtLogBox
    End Function

    ''' <summary>Connects, then opens the About tab's Calibrate group in Full Access.</summary>
    Public Sub ConnectOnCalibrate(ByVal F As DVProbe.MainForm)
        Connect(F)
        SetMode(F, "%xts5")
        F.TabCtrl.SelectedTab = F.tabAbout
    End Sub

    Public Sub SetMode(ByVal F As DVProbe.MainForm, ByVal strPassword As String)
        Dim D As New Dialog("OK", strPassword)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(F.lblMainAdapterStatus, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Puts the stand-in back to its starting state and numbers, connects unless connected, clears the log.</summary>
    Public Sub Connect(ByVal F As DVProbe.MainForm)
        Device.FactoryDefaults()
        Device.strSWVersion = "2.10"
        Device.strSerialNumber = "000000012345"
        F.TabCtrl.SelectedTab = F.tabBasic
        If F.lblMainAdapterStatus.Text <> "Connected" Then
            F.cmbMainComPort.Text = strPort
            F.cmdMainConnect.PerformClick()
        End If
        Log.Text = ""
    End Sub
End Module

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class

''' <summary>Closes the program and the stand-in after the last test.</summary>
Public Class AppFixture
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        Harness.Stop()
    End Sub
End Class

''' <summary>
''' Answers the next message or input box as a user would: types the input, if any, and clicks
''' the named button. Seen holds the box's caption and message.
''' </summary>
Public Class Dialog
    Public Seen As String = ""
    Private WithEvents Ticker As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
    Private strButton, strInput As String

    Public Sub New(ByVal strButton As String, Optional ByVal strInput As String = Nothing)
        Me.strButton = strButton
        Me.strInput = strInput
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each Box As Form In Application.OpenForms
            If TypeOf Box Is DVProbe.MainForm Or TypeOf Box Is DVProbe.LogForm Then Continue For
            Ticker.Enabled = False
            Dim Text = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen = Box.Text & ": " & If(Text Is Nothing, "", Text.GetValue(Box))
            For Each C As Control In Box.Controls
                If TypeOf C Is Label Then Seen = Seen & C.Text
                If TypeOf C Is TextBox And strInput IsNot Nothing Then C.Text = strInput
            Next
            For Each C As Control In Box.Controls
                If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = strButton Then CType(C, Button).PerformClick()
            Next
            Exit Sub
        Next
    End Sub
End Class
