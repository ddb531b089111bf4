' Lets the user edit five sound profiles stored under the current user's registry in keys named
' Profile1 to Profile5. Loading the form fills the tone lists from three folders by file extension
' and fills the ring-type list with fixed labels. Each activation rebuilds the profile list from
' those keys and selects the first entry, which loads that profile's tones, ring type and sound
' mode into the controls. Saving writes the controls back to the selected profile's key, storing a
' full path for each tone found by searching the same folders in the same order.
Imports Microsoft.Win32
Imports System.IO

Public Class Personalise
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by every registry handler here: each one opens its own profile key into this field,
    ''' reads or writes, then closes it.
    ''' </summary>
    Friend myProfilePersonaliser As RegistryKey
    ''' <summary>
    ''' Handles both GotFocus and Activated, so coming back to this form rereads all five profile
    ''' names; list position 0 holds Profile1, position 4 holds Profile5.
    ''' </summary>
    Private Sub Personalise_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        cmbProfile.Items.Clear()
        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile1")
        cmbProfile.Items.Add(myProfilePersonaliser.GetValue("Profile_Name"))
        myProfilePersonaliser.Close()

        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile2")
        cmbProfile.Items.Add(myProfilePersonaliser.GetValue("Profile_Name"))
        myProfilePersonaliser.Close()
        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile3")
        cmbProfile.Items.Add(myProfilePersonaliser.GetValue("Profile_Name"))
        myProfilePersonaliser.Close()
        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile4")
        cmbProfile.Items.Add(myProfilePersonaliser.GetValue("Profile_Name"))
        myProfilePersonaliser.Close()
        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile5")
        cmbProfile.Items.Add(myProfilePersonaliser.GetValue("Profile_Name"))
        myProfilePersonaliser.Close()
        ' Selecting the first entry lets SelectedIndexChanged load that profile's settings into
        ' the controls.
        cmbProfile.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Load runs before Activated, so the lists are filled before the profile handler selects
    ''' entries in them by name.
    ''' </summary>
    Private Sub Personalise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Populate Ringtone ComboBoxes
        cmbRingtone.Items.Clear()
        ' The ring-type labels added below are what Save stores as Ring_Type and what the profile
        ' handler matches back by exact text.
        cmbRingtype.Items.Clear()
        cmbSMStone.Items.Clear()
        Dim Rings As DirectoryInfo
        Rings = New DirectoryInfo("\Windows")
        Dim filesRng() As FileInfo
        filesRng = Rings.GetFiles
        Dim FilRng As FileInfo
        For Each FilRng In filesRng
            ' Only .mp3 files go to the ringtone list and only .wav files go to the SMS list; the
            ' comparison is exact, so other casings of the extension are left out.
            If FilRng.Extension = ".mp3" Then
                cmbRingtone.Items.Add(FilRng.Name)
            ElseIf FilRng.Extension = ".wav" Then
                cmbSMStone.Items.Add(FilRng.Name)
            End If
        Next
        Rings = New DirectoryInfo("\Windows\Rings")
        Dim filesRng2() As FileInfo
        filesRng2 = Rings.GetFiles
        Dim FilRng2 As FileInfo
        For Each FilRng2 In filesRng2
            If FilRng2.Extension = ".mp3" Then
                cmbRingtone.Items.Add(FilRng2.Name)
            ElseIf FilRng2.Extension = ".wav" Then
                cmbSMStone.Items.Add(FilRng2.Name)
            End If
        Next
        Try
            ' This folder may be absent; GetFiles then throws, and the empty catch keeps whatever
            ' the two Windows folders already added.
            Rings = New DirectoryInfo("\My documents\My Ringtones")
            Dim filesRng3() As FileInfo
            filesRng3 = Rings.GetFiles
            Dim FilRng3 As FileInfo
            For Each FilRng3 In filesRng3
                If FilRng3.Extension = ".mp3" Then
                    cmbRingtone.Items.Add(FilRng3.Name)
                ElseIf FilRng3.Extension = ".wav" Then
                    cmbSMStone.Items.Add(FilRng3.Name)
                End If
            Next
        Catch ex As Exception

        End Try

        Rings = Nothing
        'Populate Ringtype ComboBoxes
        cmbRingtype.Items.Add("Ring")
        cmbRingtype.Items.Add("Increasing ring")
        cmbRingtype.Items.Add("Ring once")
        cmbRingtype.Items.Add("Vibrate")
        cmbRingtype.Items.Add("Vibrate and ring")
        cmbRingtype.Items.Add("Vibrate then ring")
        cmbRingtype.Items.Add("None")
    End Sub


    ''' <summary>
    ''' The profile key is the list index plus one, so index 2 opens Profile3.
    ''' </summary>
    Private Sub cmbProfile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfile.SelectedIndexChanged
        txtProfileName.Text = cmbProfile.Text
        myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile" & (cmbProfile.SelectedIndex + 1).ToString)
        Dim ringFile As FileInfo
        Dim genSound As String
        ' If the key is absent, the field is Nothing and the first GetValue throws; the catch
        ' skips the remaining reads, and the checks below still pick fallback tones.
        Try
            ' The lists hold bare file names, so FileInfo strips the folder:
            ' "\Windows\Rings\a.mp3" becomes "a.mp3". A name not in the list gives IndexOf -1.
            ringFile = New FileInfo(myProfilePersonaliser.GetValue("Phone_Ring"))
            cmbRingtone.SelectedIndex = cmbRingtone.Items.IndexOf(ringFile.Name)

            ringFile = New FileInfo(myProfilePersonaliser.GetValue("SMS_Tone"))
            cmbSMStone.SelectedIndex = cmbSMStone.Items.IndexOf(ringFile.Name)
            ringFile = Nothing

            ' A stored value that is not one of the fixed labels gives -1, leaving no ring type
            ' selected.
            cmbRingtype.SelectedIndex = cmbRingtype.Items.IndexOf(myProfilePersonaliser.GetValue("Ring_Type"))
            genSound = myProfilePersonaliser.GetValue("General_Sound")
            ' Any value other than Silent or Vibrate shows Normal, which matches Save's fallback
            ' branch.
            Select Case genSound
                Case "Normal"
                    rdbNormal.Checked = True
                Case "Silent"
                    rdbSilent.Checked = True
                Case "Vibrate"
                    rdbVibrate.Checked = True
                Case Else
                    rdbNormal.Checked = True
            End Select
            genSound = Nothing
        Catch ex As Exception

        End Try
        ' Missing or unreadable tone values leave -1; show the first tone instead, if there is one.
        If cmbRingtone.SelectedIndex = -1 And cmbRingtone.Items.Count > 0 Then
            cmbRingtone.SelectedIndex = 0
        End If
        If cmbSMStone.SelectedIndex = -1 And cmbSMStone.Items.Count > 0 Then
            cmbSMStone.SelectedIndex = 0
        End If
        ' Guarded because the key may never have opened.
        If myProfilePersonaliser IsNot Nothing Then
            myProfilePersonaliser.Close()
        End If
    End Sub


    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim Selection As Integer
        Try
            ' Opened writable with the same index mapping; an absent key gives Nothing, so the
            ' first SetValue throws and the catch reports "Unable to save".
            myProfilePersonaliser = Registry.CurrentUser.OpenSubKey("Software\team.landerio\landerio Profiles\Profile" & (cmbProfile.SelectedIndex + 1).ToString, True)
            myProfilePersonaliser.SetValue("Profile_Name", txtProfileName.Text)
            myProfilePersonaliser.SetValue("Ring_Type", cmbRingtype.Text)
            ' Folders are tried in the order Load lists them, and the first hit wins: a name
            ' present in both \Windows and \Windows\Rings is saved with the \Windows path. If no
            ' folder has the file, the message appears and the remaining values are still written.
            If File.Exists("\Windows\" & cmbRingtone.Text) Then
                myProfilePersonaliser.SetValue("Phone_Ring", "\Windows\" & cmbRingtone.Text)
            ElseIf File.Exists("\Windows\Rings\" & cmbRingtone.Text) Then
                myProfilePersonaliser.SetValue("Phone_Ring", "\Windows\Rings\" & cmbRingtone.Text)
            ElseIf File.Exists("\My documents\My Ringtones\" & cmbRingtone.Text) Then
                myProfilePersonaliser.SetValue("Phone_Ring", "\My documents\My Ringtones\" & cmbRingtone.Text)
            Else
                MsgBox("Could not save Ringtone!")
            End If
            If File.Exists("\Windows\" & cmbSMStone.Text) Then
                myProfilePersonaliser.SetValue("SMS_Tone", "\Windows\" & cmbSMStone.Text)
            ElseIf File.Exists("\Windows\Rings\" & cmbSMStone.Text) Then
                myProfilePersonaliser.SetValue("SMS_Tone", "\Windows\Rings\" & cmbSMStone.Text)
            ElseIf File.Exists("\My documents\My Ringtones\" & cmbSMStone.Text) Then
                myProfilePersonaliser.SetValue("SMS_Tone", "\My documents\My Ringtones\" & cmbSMStone.Text)
            Else
                MsgBox("Could not save SMS tone!")
            End If
            If rdbSilent.Checked = True Then
                myProfilePersonaliser.SetValue("General_Sound", "Silent")

            ElseIf rdbVibrate.Checked = True Then
                myProfilePersonaliser.SetValue("General_Sound", "Vibrate")
            Else
                myProfilePersonaliser.SetValue("General_Sound", "Normal")
            End If
            myProfilePersonaliser.Close()
            ' Renames the list entry to the saved profile name, then restores the selection after
            ' the item text is replaced.
            Selection = cmbProfile.SelectedIndex
            cmbProfile.Items(Selection) = txtProfileName.Text
            cmbProfile.SelectedIndex = Selection
            Selection = 0
            System.Media.SystemSounds.Exclamation.Play()
        Catch ex As Exception
            MsgBox("Unable to save", MsgBoxStyle.Critical, "Error!")
        End Try
    End Sub

    Private Sub mnuBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        ' Uses default form instances; hiding keeps this form's state, and its Activated handler
        ' reloads the profiles when it is shown again.
        MainForm.Show()
        Me.Hide()
    End Sub
    Private Sub lnkAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkAbout.Click
        ' Opens the About form's default instance without hiding this one.
        About.Show()
    End Sub


End Class
