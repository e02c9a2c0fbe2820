''' <summary>
''' Shows a log text box that the user can clear, and keeps the box and its clear button fitted to
''' the window when it is resized.
''' </summary>
Public Class LogForm
    Private Sub cmdClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearLog.Click
        txtLogBox.Text = ""
    End Sub
    Private Sub LogForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The box takes the window size minus fixed margins, which leaves a strip along the bottom
        ' for the clear button.
        txtLogBox.Height = Me.Size.Height - 80
        txtLogBox.Width = Me.Size.Width - 18
        cmdClearLog.Top = Me.Size.Height - 70
    End Sub
End Class
