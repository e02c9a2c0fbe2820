Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents picboxLogo11 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This is a compile-time constant, so the value is fixed in the build and cannot be changed at
    ''' run time.
    ''' </summary>
    Private Const strCompany As String = "PELROMEX"
    ''' <summary>
    ''' As a Const, any branch that tests it is settled at compile time. Switching models means
    ''' rebuilding, not changing a setting.
    ''' </summary>
    Private Const booGeneralModel As Boolean = True
    ''' <summary>
    ''' Holds a bare file name with no folder part. A file API given it resolves it against the
    ''' process's current directory, which need not be the folder this executable runs from.
    ''' </summary>
    Private Const strBootloaderPathName As String = "Bootloader.exe"
    ''' <summary>
    ''' Starts False. It stays False until code in this class sets it, and stays set until cleared
    ''' again.
    ''' </summary>
    Private booGlobalError As Boolean
    ''' <summary>
    ''' Like the other Integer counters, this raises OverflowException if incremented past
    ''' 2,147,483,647, unless integer overflow checks are turned off for the project.
    ''' </summary>
    Private intGlobalErrorCounter As Integer
    ''' <summary>
    ''' Starts at 0 when the form is created. It is not reset by the form itself.
    ''' </summary>
    Private intMonitorCounter As Integer
    ''' <summary>
    ''' Starts as Nothing. With the VB = operator, Nothing compares equal to "", so an unset monitor
    ''' type matches a test for the empty string.
    ''' </summary>
    Private MonitorType As String
    Private strModel As String
    Private strFormTitle As String
    Private strAboutComments As String
    ''' <summary>
    ''' These Color fields start as Color.Empty until assigned. A control given Color.Empty as
    ''' BackColor or ForeColor falls back to its parent's color, not to black or transparent.
    ''' </summary>
    Private colButtonBackColor As System.Drawing.Color
    Private colButtonTextColor As System.Drawing.Color
    Private colAboutBackColor As System.Drawing.Color
    Private strCompanyLogo As String
    Private LogTimerUser As String
    ''' <summary>
    ''' Declared As Object, so every member call on it is late-bound and checked only at run time. A
    ''' misspelled member fails only when that line runs. This compiles only while Option Strict is
    ''' Off for this file.
    ''' </summary>
    Private DVMOD As Object
    ''' <summary>
    ''' As a Long, this can reach 9,223,372,036,854,775,807 before overflowing. Converting it into
    ''' an Integer field or text box can still overflow above 2,147,483,647.
    ''' </summary>
    Private lonMonitorCommError As Long
    ''' <summary>
    ''' Starts False, like every Boolean field without an initializer.
    ''' </summary>
    Private booDontGoToGetLanguages As Boolean
    Private strTargetBoardName As String

End Class
