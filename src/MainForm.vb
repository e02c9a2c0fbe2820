' Holds the designer-managed part of the main window's form class: a component container, a logo
' picture box, and private state shared with the class's other parts, such as fixed identity and
' bootloader settings, error and monitor counters, and display text and colors.
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle the picture box's events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents picboxLogo11 As System.Windows.Forms.PictureBox

    Private Const strCompany As String = "PELROMEX"
    Private Const booGeneralModel As Boolean = True
    Private Const strBootloaderPathName As String = "Bootloader.exe"
    Private booGlobalError As Boolean
    Private intGlobalErrorCounter As Integer
    Private intMonitorCounter As Integer
    Private MonitorType As String
    Private strModel As String
    Private strFormTitle As String
    Private strAboutComments As String
    Private colButtonBackColor As System.Drawing.Color
    Private colButtonTextColor As System.Drawing.Color
    Private colAboutBackColor As System.Drawing.Color
    Private strCompanyLogo As String
    Private LogTimerUser As String
    Private DVMOD As Object
    Private lonMonitorCommError As Long
    Private booDontGoToGetLanguages As Boolean
    Private strTargetBoardName As String

End Class
