' Main screen of a profile switcher that shows five profile buttons and the last activated
' profile. On load it sets the title from the assembly version, may stop the application after a
' fixed date, and reads the last active profile from the registry. Each time the form gains focus
' or is activated, it reloads the button captions from the Profile1 to Profile5 registry keys and
' repositions the buttons for the current orientation and resolution. Button clicks pass the
' profile number to ActivateProfile, and menu items open the Personalise form or exit.
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Microsoft.WindowsMobile.Status
Imports Microsoft.WindowsCE.Forms
Public Class MainForm
    ''' <summary>
    ''' Shared key handle reused for each of the five profile subkeys in turn; each key is closed
    ''' before the next one is opened.
    ''' </summary>
    Private Shared myProfilePersonaliser As RegistryKey
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Substring(0, 5) keeps the first five characters of the version string, so the version
        ' text must have at least five characters.
        Me.Text = "Profiles " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString.Substring(0, 5) & " beta"
        Dim myRegistry As RegistryKey
        ' For the owner names listed here the date check is skipped; for every other owner name it
        ' runs.
        Select Case SystemState.OwnerName
            Case "Mr. Sample Owner", "Ms. Sample Tester"
                'Do Nothing
            Case Else
                ' Past the cutoff month, a message box is shown and Application.Exit is called.
                If Now.Date.Year > 2011 Or (Now.Date.Year = 2011 And Now.Date.Month > 3) Then
                    MsgBox("Please get a newer version of this application from team.landerio, as this might be an obsolete version. Please visit http://www.mobile-tools.example for the same.", MsgBoxStyle.Information, "Version expired!")
                    Application.Exit()
                End If
        End Select
        myRegistry = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\General")
        ' GetValue returns "None" when the ActiveProfile value is absent, so the label reads "Last
        ' Activated: None".
        lblActiveProfile.Text = "Last Activated: " + myRegistry.GetValue("ActiveProfile", "None")
        myRegistry.Close()
        myRegistry = Nothing
    End Sub
    ''' <summary>
    ''' Handles both GotFocus and Activated, so captions and layout are refreshed whenever this form
    ''' comes back to the front, for example after Personalise has hidden it.
    ''' </summary>
    Private Sub MainForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        ' The keys are read in order 1 to 5. If a key is missing, the first failing call throws,
        ' and the remaining buttons keep their previous captions because the exception is
        ' swallowed.
        Try
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile1")
            cmdProfile1.Text = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile2")
            cmdProfile2.Text = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile3")
            cmdProfile3.Text = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile4")
            cmdProfile4.Text = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile5")
            cmdProfile5.Text = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
        Catch ex As Exception

        End Try
        Dim aspectratio, aspectratio2 As Single
        Try
            ' Angle90 and Angle270 take the first branch and all other orientations take the
            ' second. In both branches the scale factor is the screen's width-to-height ratio
            ' divided by 4:3.
            If SystemSettings.ScreenOrientation = ScreenOrientation.Angle90 Or SystemSettings.ScreenOrientation = ScreenOrientation.Angle270 Then
                ' Example: 320x240 gives (320/240)/(4/3) = 1, and 400x240 gives 1.6667/1.3333 =
                ' 1.25.
                aspectratio = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / (4 / 3)
                ' A 240-pixel height uses base sizes; other heights use the same layout with every
                ' constant doubled.
                If Screen.PrimaryScreen.Bounds.Height = 240 Then
                    ' At 400x240 the width is 144*1.25 = 180 and the left margin is 13*1.25 =
                    ' 16.25, rounded to whole pixels on assignment.
                    cmdProfile1.Width = 144 * aspectratio
                    cmdProfile1.Height = 36
                    cmdProfile1.Left = 13 * aspectratio
                    cmdProfile1.Top = 34
                    cmdProfile2.Width = 144 * aspectratio
                    cmdProfile2.Height = 36
                    ' Mirrors button 1, so the right margin equals the left margin. At 320x240
                    ' this is 320 - 13 - 144 = 163.
                    cmdProfile2.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 13 * aspectratio - cmdProfile2.Width
                    cmdProfile2.Top = 34
                    cmdProfile3.Width = 144 * aspectratio
                    cmdProfile3.Height = 36
                    cmdProfile3.Left = 13 * aspectratio
                    cmdProfile3.Top = 76
                    cmdProfile4.Width = 144 * aspectratio
                    cmdProfile4.Height = 36
                    cmdProfile4.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 13 * aspectratio - cmdProfile4.Width
                    cmdProfile4.Top = 76
                    ' The fifth button sits alone on a third row. It is wider and starts at
                    ' 82*ratio, which at 320x240 spans 82 to 243.
                    cmdProfile5.Width = 161 * aspectratio
                    cmdProfile5.Height = 36
                    cmdProfile5.Left = 82 * aspectratio
                    cmdProfile5.Top = 118
                    ' The label and link are placed three pixels under the last button row so they
                    ' follow whatever height the layout produced.
                    lblActiveProfile.Top = cmdProfile5.Bottom + 3
                    lnkTeamLanderio.Top = cmdProfile5.Bottom + 3
                Else
                    cmdProfile1.Width = 288 * aspectratio
                    cmdProfile1.Height = 72
                    cmdProfile1.Left = 26 * aspectratio
                    cmdProfile1.Top = 68
                    cmdProfile2.Width = 288 * aspectratio
                    cmdProfile2.Height = 72
                    cmdProfile2.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 26 * aspectratio - cmdProfile2.Width
                    cmdProfile2.Top = 68
                    cmdProfile3.Width = 288 * aspectratio
                    cmdProfile3.Height = 72
                    cmdProfile3.Left = 26 * aspectratio
                    cmdProfile3.Top = 152
                    cmdProfile4.Width = 288 * aspectratio
                    cmdProfile4.Height = 72
                    cmdProfile4.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 26 * aspectratio - cmdProfile4.Width
                    cmdProfile4.Top = 152
                    cmdProfile5.Width = 322 * aspectratio
                    cmdProfile5.Height = 72
                    cmdProfile5.Left = 164 * aspectratio
                    cmdProfile5.Top = 236
                    lblActiveProfile.Top = cmdProfile5.Bottom + 3
                    lnkTeamLanderio.Top = cmdProfile5.Bottom + 3
                End If
                ' Only resets the local factor; nothing after this reads it.
                aspectratio = 0
            Else
                ' Example: for a 240x320 screen the ratio is (240/320)/(4/3) = 0.5625.
                aspectratio2 = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / (4 / 3)
                ' A 240-pixel width keeps fixed 129-pixel buttons, while heights and tops are
                ' divided by the factor and halved. At 240x320, heights are 36/0.5625/2 = 32 and
                ' the first top is 34/0.5625/2 ≈ 30.
                If Screen.PrimaryScreen.Bounds.Width = 240 Then
                    cmdProfile1.Width = 129
                    cmdProfile1.Height = 36 / aspectratio2 / 2
                    ' Centres the button horizontally: (240 - 129)/2 = 55.5, rounded on
                    ' assignment. The later rows reuse cmdProfile1.Width, which matches because
                    ' all five widths are equal.
                    cmdProfile1.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile1.Top = 34 / aspectratio2 / 2
                    cmdProfile2.Width = 129
                    cmdProfile2.Height = 36 / aspectratio2 / 2
                    cmdProfile2.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    ' Row tops step by 42 units (34, 76, 118, 160, 202) before scaling, stacking
                    ' the five buttons in one column.
                    cmdProfile2.Top = 76 / aspectratio2 / 2
                    cmdProfile3.Width = 129
                    cmdProfile3.Height = 36 / aspectratio2 / 2
                    cmdProfile3.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile3.Top = 118 / aspectratio2 / 2
                    cmdProfile4.Width = 129
                    cmdProfile4.Height = 36 / aspectratio2 / 2
                    cmdProfile4.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile4.Top = 160 / aspectratio2 / 2
                    cmdProfile5.Width = 129
                    cmdProfile5.Height = 36 / aspectratio2 / 2
                    cmdProfile5.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile5.Top = 202 / aspectratio2 / 2
                    lblActiveProfile.Top = cmdProfile5.Bottom + 3
                    lnkTeamLanderio.Top = cmdProfile5.Bottom + 3
                Else
                    ' Other portrait widths scale the width as well. Example: at 480x640 the
                    ' factor is 0.5625, giving a width of about 229 and a height of 64, with no
                    ' halving.
                    cmdProfile1.Width = 129 / aspectratio2
                    cmdProfile1.Height = 36 / aspectratio2
                    cmdProfile1.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile1.Top = 34 / aspectratio2
                    cmdProfile2.Width = 129 / aspectratio2
                    cmdProfile2.Height = 36 / aspectratio2
                    cmdProfile2.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile2.Top = 76 / aspectratio2
                    cmdProfile3.Width = 129 / aspectratio2
                    cmdProfile3.Height = 36 / aspectratio2
                    cmdProfile3.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile3.Top = 118 / aspectratio2
                    cmdProfile4.Width = 129 / aspectratio2
                    cmdProfile4.Height = 36 / aspectratio2
                    cmdProfile4.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile4.Top = 160 / aspectratio2
                    cmdProfile5.Width = 129 / aspectratio2
                    cmdProfile5.Height = 36 / aspectratio2
                    cmdProfile5.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - cmdProfile1.Width) / 2
                    cmdProfile5.Top = 202 / aspectratio2
                    lblActiveProfile.Top = cmdProfile5.Bottom + 3
                    lnkTeamLanderio.Top = cmdProfile5.Bottom + 3
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The main form is hidden rather than closed. When it is activated again, the
    ''' GotFocus/Activated handler rereads the profile names.
    ''' </summary>
    Private Sub mnuPersonalise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPersonalise.Click
        Personalise.Show()
        Me.Hide()
    End Sub

    Private Sub mnuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancel.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each button passes its own number, matching the ProfileN registry key its caption was read
    ''' from.
    ''' </summary>
    Private Sub cmdProfile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile1.Click
        ActivateProfile(1)
    End Sub

    Private Sub cmdProfile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile2.Click
        ActivateProfile(2)
    End Sub

    Private Sub cmdProfile3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile3.Click
        ActivateProfile(3)
    End Sub

    Private Sub cmdProfile4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile4.Click
        ActivateProfile(4)
    End Sub

    Private Sub cmdProfile5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfile5.Click
        ActivateProfile(5)
    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only drops the shared reference; every key opened through it has already been closed in
        ' the focus handler.
        myProfilePersonaliser = Nothing
    End Sub

    Private Sub lnkTeamLanderio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTeamLanderio.Click
        ' Opens the About form without hiding this one.
        About.Show()
    End Sub
End Class
