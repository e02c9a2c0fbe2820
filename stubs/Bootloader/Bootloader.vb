' Stand-in for the bootloader application that SW Update launches, not the real one: it only shows
' a small window saying so. No device software is loaded.
Imports System.Windows.Forms

Public Class Bootloader
    Public Shared Sub Main()
        Dim Window As New Form With {.Text = "Bootloader", .Width = 360, .Height = 120}
        Window.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter,
                            .Text = "Stand-in for the bootloader application." & vbCrLf & "It loads no software into the device."})
        Application.Run(Window)
    End Sub
End Class
