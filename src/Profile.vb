' Applies a stored sound profile to the device's control-panel registry settings. ActivateProfile
' opens the per-profile key chosen by the index and copies its ring sound, ring type and SMS tone
' into the RingTone0 and notification keys. It then records the profile's name as the active one
' and shows it on MainForm. The shared myProfilePersonaliser field holds whichever app key is open
' at the time, and the Finally block closes and clears it so the next call starts with no key
' held.
Imports Microsoft.Win32

Public Class Profile
    Private Shared myProfilePersonaliser As Microsoft.Win32.RegistryKey
    Friend Shared Sub ActivateProfile(ByVal ProfileIndex As Integer)
        Try
            ' ProfileIndex is appended as text, so index 3 opens the key Profile3. OpenSubKey
            ' yields Nothing for a missing key, so the first GetValue then throws into the Catch.
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile" + ProfileIndex.ToString)
            Dim myRegistry As Microsoft.Win32.RegistryKey
            'Phone settings - ringtone
            myRegistry = Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\RingTone0", True)
            myRegistry.SetValue("Sound", myProfilePersonaliser.GetValue("Phone_Ring"))
            ' A missing Ring_Type defaults to "Ring". Any name not listed falls to Case Else,
            ' which writes the same script as "Ring"; for example, "Vibrate" stores av3w3r.
            Select Case myProfilePersonaliser.GetValue("Ring_Type", "Ring")
                Case "Ring"
                    myRegistry.SetValue("Script", "apw3r")
                Case "Increasing ring"
                    myRegistry.SetValue("Script", "c50apw3c150r")
                Case "Ring once"
                    myRegistry.SetValue("Script", "p")
                Case "Vibrate"
                    myRegistry.SetValue("Script", "av3w3r")
                Case "Vibrate and ring"
                    myRegistry.SetValue("Script", "av0pw3r")
                Case "Vibrate then ring"
                    myRegistry.SetValue("Script", "v3w3apw3r")
                Case "None"
                    myRegistry.SetValue("Script", "a")
                Case Else
                    myRegistry.SetValue("Script", "apw3r")
            End Select
            myRegistry.Close()
            'Messaging - SMS tone
            myRegistry = Registry.CurrentUser.OpenSubKey("ControlPanel\Notifications\{A877D65B-239C-47a7-9304-0D347F580408}", True)

            myRegistry.SetValue("Wave", myProfilePersonaliser.GetValue("SMS_Tone"))
            'General sound
            myRegistry.OpenSubKey("ControlPanel\Volume", True)
            Select Case myProfilePersonaliser.GetValue("General_Sound", "Normal")
                Case "Normal"
                Case "Silent"
                Case "Vibrate"
            End Select
            myRegistry.Close()
            myRegistry = Nothing


            System.Media.SystemSounds.Exclamation.Play()
            'Shows that it worked!
            Dim ProfileName As String = myProfilePersonaliser.GetValue("Profile_Name")
            myProfilePersonaliser.Close()
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\General", True)
            myProfilePersonaliser.SetValue("ActiveProfile", ProfileName)
            MainForm.lblActiveProfile.Text = "Last Activated: " + ProfileName
            ProfileName = Nothing
        Catch ex As Exception
            MsgBox("Unable to activate profile", MsgBoxStyle.Exclamation, "Error!")
        Finally
            If myProfilePersonaliser IsNot Nothing Then
                myProfilePersonaliser.Close()
            End If
            myProfilePersonaliser = Nothing
        End Try
    End Sub
End Class
