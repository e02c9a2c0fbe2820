<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtLogBox = New System.Windows.Forms.TextBox
        Me.cmdClearLog = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtLogBox
        '
        Me.txtLogBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtLogBox.Location = New System.Drawing.Point(4, 4)
        Me.txtLogBox.Multiline = True
        Me.txtLogBox.Name = "txtLogBox"
        Me.txtLogBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogBox.Size = New System.Drawing.Size(304, 596)
        Me.txtLogBox.TabIndex = 0
        '
        'cmdClearLog
        '
        Me.cmdClearLog.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearLog.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.cmdClearLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearLog.Location = New System.Drawing.Point(4, 604)
        Me.cmdClearLog.Name = "cmdClearLog"
        Me.cmdClearLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearLog.Size = New System.Drawing.Size(284, 28)
        Me.cmdClearLog.TabIndex = 332
        Me.cmdClearLog.Text = "Clear Log"
        Me.cmdClearLog.UseVisualStyleBackColor = False
        '
        'LogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 640)
        Me.Controls.Add(Me.cmdClearLog)
        Me.Controls.Add(Me.txtLogBox)
        Me.Name = "LogForm"
        Me.Text = "Log Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLogBox As System.Windows.Forms.TextBox
    Public WithEvents cmdClearLog As System.Windows.Forms.Button
End Class
