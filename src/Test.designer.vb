<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Test
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.cmdNormal = New System.Windows.Forms.Button
        Me.cmdVibrate = New System.Windows.Forms.Button
        Me.cmdSilence = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdNormal
        '
        Me.cmdNormal.Location = New System.Drawing.Point(84, 56)
        Me.cmdNormal.Name = "cmdNormal"
        Me.cmdNormal.Size = New System.Drawing.Size(72, 20)
        Me.cmdNormal.TabIndex = 0
        Me.cmdNormal.Text = "Normal"
        '
        'cmdVibrate
        '
        Me.cmdVibrate.Location = New System.Drawing.Point(84, 111)
        Me.cmdVibrate.Name = "cmdVibrate"
        Me.cmdVibrate.Size = New System.Drawing.Size(72, 20)
        Me.cmdVibrate.TabIndex = 1
        Me.cmdVibrate.Text = "Vibrate"
        '
        'cmdSilence
        '
        Me.cmdSilence.Location = New System.Drawing.Point(84, 165)
        Me.cmdSilence.Name = "cmdSilence"
        Me.cmdSilence.Size = New System.Drawing.Size(72, 20)
        Me.cmdSilence.TabIndex = 2
        Me.cmdSilence.Text = "Silence"
        '
        'Test
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.cmdSilence)
        Me.Controls.Add(Me.cmdVibrate)
        Me.Controls.Add(Me.cmdNormal)
        Me.Menu = Me.mainMenu1
        Me.Name = "Test"
        Me.Text = "Test"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNormal As System.Windows.Forms.Button
    Friend WithEvents cmdVibrate As System.Windows.Forms.Button
    Friend WithEvents cmdSilence As System.Windows.Forms.Button
End Class
