''' <summary>
''' Exercises the Personalise screen: ShowPersonalise writes five profiles, shows and activates the
''' form and selects profile 2. Tests then check the lists it fills, the fields it loads for the
''' chosen profile and what mnuSave_Click writes back to that profile's key. Tone names come from
''' folders on this machine, and saving turns a name back into a full path.
''' </summary>
Public Class PersonaliseTests
    Inherits ProgramTests

    ''' <summary>Writes the five profiles and brings the Personalise screen up with them.</summary>
    Private Shared Function ShowPersonalise() As ralneNex.Personalise
        For index As Integer = 1 To 5
            SetProfile(index, Names(index - 1), "Ring", "\Windows\Ring.mp3", "\Windows\Notify.wav")
        Next
        ' Profile 2 is then rewritten with tones, ring type and general sound unlike the others,
        ' so loading it shows distinct values.
        SetProfile(2, "Quiet", "Ring once", "\Windows\Rings\Tune.mp3", "\Windows\Rings\Chime.wav", "Silent")
        Dim personalise As ralneNex.Personalise = ralneNex.My.MyProject.Forms.Personalise
        personalise.Show()
        BringToFront(personalise)
        ' Index 1 is Profile2, because list index and profile number differ by one.
        personalise.cmbProfile.SelectedIndex = 1
        Return personalise
    End Function

    <Fact>
    Public Sub PersonaliseListsProfilesTonesByExtensionAndRingTypesAndShowsTheChosenProfile()
        Dim main As ralneNex.MainForm = ShowMainScreen()
        Raise(main, "mnuPersonalise_Click")
        Dim personalise As ralneNex.Personalise = ShowPersonalise()
        Assert.True(personalise.Visible)
        Assert.False(main.Visible)
        Assert.Equal(Names, personalise.cmbProfile.Items.Cast(Of String))
        ' Sorted because list order follows the folders; Tune.mp3 appears twice because it lies in
        ' two tone folders.
        Assert.Equal({"Classic.mp3", "Ring.mp3", "Tune.mp3", "Tune.mp3"}, personalise.cmbRingtone.Items.Cast(Of String).OrderBy(Function(name) name))
        Assert.Equal({"Chime.wav", "Message.wav", "Notify.wav"}, personalise.cmbSMStone.Items.Cast(Of String).OrderBy(Function(name) name))
        Assert.Equal(7, personalise.cmbRingtype.Items.Count)
        Assert.Equal({"Quiet", "Tune.mp3", "Chime.wav", "Ring once"}, {personalise.txtProfileName.Text, personalise.cmbRingtone.Text, personalise.cmbSMStone.Text, personalise.cmbRingtype.Text})
        ' A General_Sound of "Silent" checks the Silent button.
        Assert.True(personalise.rdbSilent.Checked)

        ' With no tone in the folders, a profile is still shown, with no tone chosen.
        personalise.cmbRingtone.Items.Clear()
        personalise.cmbSMStone.Items.Clear()
        personalise.cmbProfile.SelectedIndex = 2
        Assert.Equal("Work", personalise.txtProfileName.Text)
        ' The stored tones are not in the emptied lists, so neither combo has a selection.
        Assert.Equal({-1, -1}, {personalise.cmbRingtone.SelectedIndex, personalise.cmbSMStone.SelectedIndex})
    End Sub

    <Fact>
    Public Sub SaveWritesTheProfileWithTheFirstFolderThatHoldsEachTone()
        Dim personalise As ralneNex.Personalise = ShowPersonalise()
        personalise.txtProfileName.Text = "Calm"
        personalise.cmbRingtype.Text = "Vibrate then ring"
        personalise.cmbRingtone.Text = "Tune.mp3"
        personalise.cmbSMStone.Text = "Message.wav"
        personalise.rdbVibrate.Checked = True
        Assert.Empty(MessagesOf(Sub() Raise(personalise, "mnuSave_Click")))
        Dim profile As RegistryKey = Key(Profiles & "Profile2")
        Assert.Equal("Calm", profile.GetValue("Profile_Name"))
        Assert.Equal("Vibrate then ring", profile.GetValue("Ring_Type"))
        ' Tune.mp3 is in more than one folder; the saved path is the one under \Windows\Rings.
        Assert.Equal("\Windows\Rings\Tune.mp3", profile.GetValue("Phone_Ring"))
        Assert.Equal("\My documents\My Ringtones\Message.wav", profile.GetValue("SMS_Tone"))
        ' The checked Vibrate button is saved as General_Sound.
        Assert.Equal("Vibrate", profile.GetValue("General_Sound"))
        ' The renamed profile also replaces its entry in the profile list.
        Assert.Equal("Calm", personalise.cmbProfile.Items(1))
    End Sub

    <Fact>
    Public Sub AToneInNoFolderKeepsItsOldValue()
        Dim personalise As ralneNex.Personalise = ShowPersonalise()
        personalise.txtProfileName.Text = "Calm"
        personalise.cmbRingtone.Text = "Gone.mp3"
        personalise.cmbSMStone.Text = "Gone.wav"
        Dim messages As List(Of String) = MessagesOf(Sub() Raise(personalise, "mnuSave_Click"))
        ' There is one message per unfound tone, ringtone first; the captions are cut off at ": "
        ' and only the texts are compared.
        Assert.Equal({"Could not save Ringtone!", "Could not save SMS tone!"}, messages.Select(Function(message) message.Substring(message.IndexOf(": ") + 2)))
        Dim profile As RegistryKey = Key(Profiles & "Profile2")
        Assert.Equal("\Windows\Rings\Tune.mp3", profile.GetValue("Phone_Ring"))
        Assert.Equal("\Windows\Rings\Chime.wav", profile.GetValue("SMS_Tone"))
        ' The name is still saved, so an unfound tone does not stop the rest of the save.
        Assert.Equal("Calm", profile.GetValue("Profile_Name"))
    End Sub

    <Fact>
    Public Sub SavingAMissingProfileShowsUnableToSave()
        Dim personalise As ralneNex.Personalise = ShowPersonalise()
        ' The key is removed after the form has loaded it, so only the save finds it missing.
        Registry.CurrentUser.DeleteSubKeyTree(Profiles & "Profile2")
        Assert.Equal({"Error!: Unable to save"}, MessagesOf(Sub() Raise(personalise, "mnuSave_Click")))
    End Sub
End Class
