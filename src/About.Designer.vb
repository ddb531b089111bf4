<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
		Me.mnuSoft = New System.Windows.Forms.MainMenu()
		Me.lblAbout = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'mnuSoft
		'
		'
		'lblAbout
		'
		Me.lblAbout.Location = New System.Drawing.Point(3, 13)
		Me.lblAbout.Name = "lblAbout"
		Me.lblAbout.Size = New System.Drawing.Size(234, 253)
		Me.lblAbout.Text = "landerio Profiles" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "version 0.9.3 beta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
			Global.Microsoft.VisualBasic.ChrW(10) & "This software allows you to create, personalise and switch through" & _
			" phone profiles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The software and its source code is available on https://project.ex" & _
			"ample/ringprofiles/ website"
		'
		'About
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(240, 268)
		Me.ControlBox = True
		Me.Controls.Add(Me.lblAbout)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Menu = Me.mnuSoft
		Me.MinimizeBox = False
		Me.Name = "About"
		Me.Text = "About"
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents mnuSoft As System.Windows.Forms.MainMenu
    Friend WithEvents lblAbout As System.Windows.Forms.Label
End Class
