''' <summary>
''' Covers moving between screens, the About links and the Test form's buttons. Handlers are raised
''' through reflection, and results are read from visibility, the main screen's button texts, a
''' FormClosing handler and the sound and volume keys that each button writes.
''' </summary>
Public Class ScreenTests
    Inherits ProgramTests

    <Fact>
    Public Sub BackShowsTheMainScreenWithTheNewNamesAndCancelEndsTheProgram()
        Dim main As ralneNex.MainForm = ShowMainScreen()
        Raise(main, "mnuPersonalise_Click")
        Dim personalise As ralneNex.Personalise = ralneNex.My.MyProject.Forms.Personalise
        BringToFront(personalise)
        personalise.cmbProfile.SelectedIndex = 4
        personalise.txtProfileName.Text = "Night"
        ' Any message boxes the save shows are closed and not checked.
        MessagesOf(Sub() Raise(personalise, "mnuSave_Click"))
        Raise(personalise, "mnuBack_Click")
        Assert.False(personalise.Visible)
        Assert.True(main.Visible)
        ' Coming to the front again re-reads the profile names, so button 5 shows the saved name.
        BringToFront(main)
        Assert.Equal("Night", main.cmdProfile5.Text)

        ' The exit is asked of every open form, and declined here so that later tests keep a message loop.
        Dim exitAsked As Boolean = False
        ' Records whether any FormClosing carried ApplicationExitCall; the DeclineExit handler
        ' added by ShowMainScreen cancels that close.
        AddHandler main.FormClosing, Sub(sender, e) exitAsked = exitAsked Or e.CloseReason = CloseReason.ApplicationExitCall
        Raise(main, "mnuCancel_Click")
        Assert.True(exitAsked)
    End Sub

    <Fact>
    Public Sub BothLinksOpenTheAboutScreen()
        Dim about As ralneNex.About = ralneNex.My.MyProject.Forms.About
        Raise(ralneNex.My.MyProject.Forms.MainForm, "lnkTeamLanderio_Click")
        Assert.True(about.Visible)
        about.Hide()
        Raise(ralneNex.My.MyProject.Forms.Personalise, "lnkAbout_Click")
        Assert.True(about.Visible)
        ' Its control box is the only way back; once closed, a link opens it again.
        Assert.True(about.ControlBox)
        about.Close()
        Raise(ralneNex.My.MyProject.Forms.MainForm, "lnkTeamLanderio_Click")
        ' The closed form is not reused; the default instance is read again from My.Forms, which
        ' gives a new form once the old one is disposed.
        Assert.True(ralneNex.My.MyProject.Forms.About.Visible)
    End Sub

    <Theory>
    <InlineData("cmdNormal_Click", 0, "*vibrate*", "\Windows\Rings\Classic.mp3", 5, &HFFFFFFFF)>
    <InlineData("cmdVibrate_Click", 1, "*vibrate*", "*vibrate*", 0, 0)>
    <InlineData("cmdSilence_Click", 2, "*none*", "*none*", 0, 0)>
    Public Sub EachTestButtonSetsItsOwnModeAndSounds(ByVal button As String, ByVal mode As Integer, ByVal smsSound As String, ByVal ringSound As String, ByVal initVol As Integer, ByVal volume As Integer)
        ' Seeds SavedSound, which the Normal row expects back as the ring sound.
        Key("ControlPanel\Sounds\RingTone0").SetValue("SavedSound", "\Windows\Rings\Classic.mp3")
        ' Uses a new Test form rather than the default instance, so each row starts from a fresh
        ' form.
        Raise(New ralneNex.Test(), button)
        Assert.Equal(mode, Key("ControlPanel\Notifications\ShellOverrides").GetValue("Mode"))
        Assert.Equal(smsSound, Key("ControlPanel\Sounds\IM_Vibrate").GetValue("Sound"))
        Assert.Equal(ringSound, Key("ControlPanel\Sounds\RingTone0").GetValue("Sound"))
        Assert.Equal(initVol, Key("ControlPanel\SoundCategories\Ring").GetValue("InitVol"))
        ' DWORDs, so "all sound on" is 0xFFFFFFFF, read back as -1.
        Assert.Equal(New Object() {volume, volume}, {Key("ControlPanel\Volume").GetValue("Ringer"), Key("ControlPanel\Volume").GetValue("Volume")})
    End Sub
End Class
