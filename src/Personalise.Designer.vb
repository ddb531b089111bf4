<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Personalise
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Personalise))
        Me.mnuSoft = New System.Windows.Forms.MainMenu
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.mnuBack = New System.Windows.Forms.MenuItem
        Me.cmbProfile = New System.Windows.Forms.ComboBox
        Me.txtProfileName = New System.Windows.Forms.TextBox
        Me.cmbRingtone = New System.Windows.Forms.ComboBox
        Me.cmbSMStone = New System.Windows.Forms.ComboBox
        Me.lblProfile = New System.Windows.Forms.Label
        Me.lblProfileName = New System.Windows.Forms.Label
        Me.lblRingtone = New System.Windows.Forms.Label
        Me.lblMessagetone = New System.Windows.Forms.Label
        Me.lblRingType = New System.Windows.Forms.Label
        Me.cmbRingtype = New System.Windows.Forms.ComboBox
        Me.lblSystemSound = New System.Windows.Forms.Label
        Me.rdbNormal = New System.Windows.Forms.RadioButton
        Me.rdbSilent = New System.Windows.Forms.RadioButton
        Me.rdbVibrate = New System.Windows.Forms.RadioButton
        Me.lnkAbout = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'mnuSoft
        '
        Me.mnuSoft.MenuItems.Add(Me.mnuSave)
        Me.mnuSoft.MenuItems.Add(Me.mnuBack)
        '
        'mnuSave
        '
        Me.mnuSave.Text = "Save"
        '
        'mnuBack
        '
        Me.mnuBack.Text = "Back"
        '
        'cmbProfile
        '
        Me.cmbProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProfile.Location = New System.Drawing.Point(78, 24)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(159, 22)
        Me.cmbProfile.TabIndex = 0
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileName.Location = New System.Drawing.Point(78, 52)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(159, 21)
        Me.txtProfileName.TabIndex = 1
        '
        'cmbRingtone
        '
        Me.cmbRingtone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRingtone.Location = New System.Drawing.Point(78, 107)
        Me.cmbRingtone.Name = "cmbRingtone"
        Me.cmbRingtone.Size = New System.Drawing.Size(159, 22)
        Me.cmbRingtone.TabIndex = 2
        '
        'cmbSMStone
        '
        Me.cmbSMStone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSMStone.Location = New System.Drawing.Point(78, 135)
        Me.cmbSMStone.Name = "cmbSMStone"
        Me.cmbSMStone.Size = New System.Drawing.Size(159, 22)
        Me.cmbSMStone.TabIndex = 3
        '
        'lblProfile
        '
        Me.lblProfile.Location = New System.Drawing.Point(3, 26)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(69, 20)
        Me.lblProfile.Text = "Profile:"
        '
        'lblProfileName
        '
        Me.lblProfileName.Location = New System.Drawing.Point(3, 53)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(69, 20)
        Me.lblProfileName.Text = "Name:"
        '
        'lblRingtone
        '
        Me.lblRingtone.Location = New System.Drawing.Point(3, 109)
        Me.lblRingtone.Name = "lblRingtone"
        Me.lblRingtone.Size = New System.Drawing.Size(69, 20)
        Me.lblRingtone.Text = "Ring tone:"
        '
        'lblMessagetone
        '
        Me.lblMessagetone.Location = New System.Drawing.Point(3, 137)
        Me.lblMessagetone.Name = "lblMessagetone"
        Me.lblMessagetone.Size = New System.Drawing.Size(69, 20)
        Me.lblMessagetone.Text = "SMS tone:"
        '
        'lblRingType
        '
        Me.lblRingType.Location = New System.Drawing.Point(3, 81)
        Me.lblRingType.Name = "lblRingType"
        Me.lblRingType.Size = New System.Drawing.Size(69, 20)
        Me.lblRingType.Text = "Ring type:"
        '
        'cmbRingtype
        '
        Me.cmbRingtype.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRingtype.Location = New System.Drawing.Point(78, 79)
        Me.cmbRingtype.Name = "cmbRingtype"
        Me.cmbRingtype.Size = New System.Drawing.Size(159, 22)
        Me.cmbRingtype.TabIndex = 5
        '
        'lblSystemSound
        '
        Me.lblSystemSound.Location = New System.Drawing.Point(3, 164)
        Me.lblSystemSound.Name = "lblSystemSound"
        Me.lblSystemSound.Size = New System.Drawing.Size(99, 20)
        Me.lblSystemSound.Text = "System sounds:"
        '
        'rdbNormal
        '
        Me.rdbNormal.Checked = True
        Me.rdbNormal.Enabled = False
        Me.rdbNormal.Location = New System.Drawing.Point(11, 187)
        Me.rdbNormal.Name = "rdbNormal"
        Me.rdbNormal.Size = New System.Drawing.Size(69, 20)
        Me.rdbNormal.TabIndex = 9
        Me.rdbNormal.Text = "Normal"
        '
        'rdbSilent
        '
        Me.rdbSilent.Enabled = False
        Me.rdbSilent.Location = New System.Drawing.Point(86, 187)
        Me.rdbSilent.Name = "rdbSilent"
        Me.rdbSilent.Size = New System.Drawing.Size(69, 20)
        Me.rdbSilent.TabIndex = 10
        Me.rdbSilent.TabStop = False
        Me.rdbSilent.Text = "Silent"
        '
        'rdbVibrate
        '
        Me.rdbVibrate.Enabled = False
        Me.rdbVibrate.Location = New System.Drawing.Point(161, 187)
        Me.rdbVibrate.Name = "rdbVibrate"
        Me.rdbVibrate.Size = New System.Drawing.Size(69, 20)
        Me.rdbVibrate.TabIndex = 11
        Me.rdbVibrate.TabStop = False
        Me.rdbVibrate.Text = "Vibrate"
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.Location = New System.Drawing.Point(82, 248)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(77, 20)
        Me.lnkAbout.TabIndex = 18
        Me.lnkAbout.Text = "About"
        Me.lnkAbout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Personalise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.rdbVibrate)
        Me.Controls.Add(Me.rdbSilent)
        Me.Controls.Add(Me.rdbNormal)
        Me.Controls.Add(Me.lblSystemSound)
        Me.Controls.Add(Me.lblRingType)
        Me.Controls.Add(Me.cmbRingtype)
        Me.Controls.Add(Me.lblMessagetone)
        Me.Controls.Add(Me.lblRingtone)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.lblProfile)
        Me.Controls.Add(Me.cmbSMStone)
        Me.Controls.Add(Me.cmbRingtone)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.cmbProfile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuSoft
        Me.MinimizeBox = False
        Me.Name = "Personalise"
        Me.Text = "Personalise"
        Me.ResumeLayout(False)

    End Sub
    Private mnuSoft As System.Windows.Forms.MainMenu
    Friend WithEvents cmbProfile As System.Windows.Forms.ComboBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmbRingtone As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSMStone As System.Windows.Forms.ComboBox
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents lblRingtone As System.Windows.Forms.Label
    Friend WithEvents lblMessagetone As System.Windows.Forms.Label
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.MenuItem
    Friend WithEvents lblRingType As System.Windows.Forms.Label
    Friend WithEvents cmbRingtype As System.Windows.Forms.ComboBox
    Friend WithEvents lblSystemSound As System.Windows.Forms.Label
    Friend WithEvents rdbNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSilent As System.Windows.Forms.RadioButton
    Friend WithEvents rdbVibrate As System.Windows.Forms.RadioButton
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
End Class
