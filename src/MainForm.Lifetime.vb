' Keeps a timer, DVBLOCKClass, HDMOD1Class and AnyNumBase instances and status message texts for
' the form, builds its controls in the constructor, and frees designer components on disposal.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    Private MonitorTimer As New Timer
    Private DVBLOCK As New DVBLOCKClass
    Private HDMOD1 As New HDMOD1Class
    Private MyNumber As New AnyNumBase
    Private strMSGConnected As String = "Connected"
    Private strMSGNotConnected As String = "Not Connected"
    Private strDone As String = "Done"
    Private strWait As String = "Please wait..."
    Private strFailed As String = "Failed"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not during finalization.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
