<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.cmdProfile1 = New System.Windows.Forms.Button()
        Me.cmdProfile2 = New System.Windows.Forms.Button()
        Me.cmdProfile3 = New System.Windows.Forms.Button()
        Me.cmdProfile4 = New System.Windows.Forms.Button()
        Me.cmdProfile5 = New System.Windows.Forms.Button()
        Me.mnuSoft = New System.Windows.Forms.MainMenu()
        Me.mnuPersonalise = New System.Windows.Forms.MenuItem()
        Me.mnuCancel = New System.Windows.Forms.MenuItem()
        Me.lnkTeamLanderio = New System.Windows.Forms.LinkLabel()
        Me.lblActiveProfile = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSelect
        '
        Me.lblSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblSelect.ForeColor = System.Drawing.Color.White
        Me.lblSelect.Location = New System.Drawing.Point(3, 11)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(234, 20)
        Me.lblSelect.Text = "Please select a profile:"
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdProfile1
        '
        Me.cmdProfile1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdProfile1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdProfile1.ForeColor = System.Drawing.Color.Black
        Me.cmdProfile1.Location = New System.Drawing.Point(56, 34)
        Me.cmdProfile1.Name = "cmdProfile1"
        Me.cmdProfile1.Size = New System.Drawing.Size(129, 36)
        Me.cmdProfile1.TabIndex = 1
        Me.cmdProfile1.Text = "General"
        '
        'cmdProfile2
        '
        Me.cmdProfile2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdProfile2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdProfile2.ForeColor = System.Drawing.Color.Black
        Me.cmdProfile2.Location = New System.Drawing.Point(56, 76)
        Me.cmdProfile2.Name = "cmdProfile2"
        Me.cmdProfile2.Size = New System.Drawing.Size(129, 36)
        Me.cmdProfile2.TabIndex = 2
        Me.cmdProfile2.Text = "Silent"
        '
        'cmdProfile3
        '
        Me.cmdProfile3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdProfile3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdProfile3.ForeColor = System.Drawing.Color.Black
        Me.cmdProfile3.Location = New System.Drawing.Point(56, 118)
        Me.cmdProfile3.Name = "cmdProfile3"
        Me.cmdProfile3.Size = New System.Drawing.Size(129, 36)
        Me.cmdProfile3.TabIndex = 3
        Me.cmdProfile3.Text = "Meeting"
        '
        'cmdProfile4
        '
        Me.cmdProfile4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdProfile4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdProfile4.ForeColor = System.Drawing.Color.Black
        Me.cmdProfile4.Location = New System.Drawing.Point(56, 160)
        Me.cmdProfile4.Name = "cmdProfile4"
        Me.cmdProfile4.Size = New System.Drawing.Size(129, 36)
        Me.cmdProfile4.TabIndex = 4
        Me.cmdProfile4.Text = "Outdoor"
        '
        'cmdProfile5
        '
        Me.cmdProfile5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdProfile5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdProfile5.ForeColor = System.Drawing.Color.Black
        Me.cmdProfile5.Location = New System.Drawing.Point(56, 202)
        Me.cmdProfile5.Name = "cmdProfile5"
        Me.cmdProfile5.Size = New System.Drawing.Size(129, 36)
        Me.cmdProfile5.TabIndex = 5
        Me.cmdProfile5.Text = "Offline"
        '
        'mnuSoft
        '
        Me.mnuSoft.MenuItems.Add(Me.mnuPersonalise)
        Me.mnuSoft.MenuItems.Add(Me.mnuCancel)
        '
        'mnuPersonalise
        '
        Me.mnuPersonalise.Text = "Personalise"
        '
        'mnuCancel
        '
        Me.mnuCancel.Text = "Cancel"
        '
        'lnkTeamLanderio
        '
        Me.lnkTeamLanderio.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lnkTeamLanderio.ForeColor = System.Drawing.Color.White
        Me.lnkTeamLanderio.Location = New System.Drawing.Point(160, 241)
        Me.lnkTeamLanderio.Name = "lnkTeamLanderio"
        Me.lnkTeamLanderio.Size = New System.Drawing.Size(77, 20)
        Me.lnkTeamLanderio.TabIndex = 7
        Me.lnkTeamLanderio.Text = "team.landerio"
        Me.lnkTeamLanderio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblActiveProfile
        '
        Me.lblActiveProfile.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblActiveProfile.ForeColor = System.Drawing.Color.White
        Me.lblActiveProfile.Location = New System.Drawing.Point(3, 241)
        Me.lblActiveProfile.Name = "lblActiveProfile"
        Me.lblActiveProfile.Size = New System.Drawing.Size(151, 20)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblActiveProfile)
        Me.Controls.Add(Me.lnkTeamLanderio)
        Me.Controls.Add(Me.cmdProfile5)
        Me.Controls.Add(Me.cmdProfile4)
        Me.Controls.Add(Me.cmdProfile3)
        Me.Controls.Add(Me.cmdProfile2)
        Me.Controls.Add(Me.cmdProfile1)
        Me.Controls.Add(Me.lblSelect)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuSoft
        Me.Name = "MainForm"
        Me.Text = "Profiles"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents cmdProfile1 As System.Windows.Forms.Button
    Friend WithEvents cmdProfile2 As System.Windows.Forms.Button
    Friend WithEvents cmdProfile3 As System.Windows.Forms.Button
    Friend WithEvents cmdProfile4 As System.Windows.Forms.Button
    Friend WithEvents cmdProfile5 As System.Windows.Forms.Button
    Friend WithEvents mnuSoft As System.Windows.Forms.MainMenu
    Friend WithEvents mnuPersonalise As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCancel As System.Windows.Forms.MenuItem
    Friend WithEvents lnkTeamLanderio As System.Windows.Forms.LinkLabel
    Friend WithEvents lblActiveProfile As System.Windows.Forms.Label

End Class
