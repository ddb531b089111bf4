''' <summary>
''' Drives the main screen and profile activation against the current user's registry. Each test
''' names or removes profile keys, brings the form to the front or calls its handlers, then reads
''' back the button texts and bounds, the sound keys and the active-profile value that activation
''' writes. Registry values persist from one test to the next, so each test first writes the values
''' it relies on.
''' </summary>
Public Class MainScreenTests
    Inherits ProgramTests

    ''' <summary>
    ''' Names Profile1 to Profile5 from Names, so index 1 gets Names(0), "Home".
    ''' </summary>
    Private Shared Sub NameProfiles()
        For index As Integer = 1 To 5
            Key(Profiles & "Profile" & index).SetValue("Profile_Name", Names(index - 1))
        Next
    End Sub

    <Fact>
    Public Sub ComingToTheFrontNamesTheButtonsAndLaysThemOutForThePortraitScreen()
        NameProfiles()
        Dim main As ralneNex.MainForm = ralneNex.My.MyProject.Forms.MainForm
        BringToFront(main)
        Assert.Equal(Names, {main.cmdProfile1.Text, main.cmdProfile2.Text, main.cmdProfile3.Text, main.cmdProfile4.Text, main.cmdProfile5.Text})
        ' 240x320: 36 / 0.5625 / 2 = 32 high, the first top at 34 / 0.5625 / 2, centred 129 wide.
        Assert.Equal(New Rectangle(56, 30, 129, 32), main.cmdProfile1.Bounds)
        ' The fifth top is 150 below the first, so the five buttons span four gaps averaging 37.5.
        Assert.Equal(New Rectangle(56, 180, 129, 32), main.cmdProfile5.Bounds)
        ' Both sit 3 below the fifth button's bottom: 180 + 32 + 3 = 215.
        Assert.Equal(main.cmdProfile5.Bottom + 3, main.lblActiveProfile.Top)
        Assert.Equal(main.cmdProfile5.Bottom + 3, main.lnkTeamLanderio.Top)
    End Sub

    <Fact>
    Public Sub AMissingProfileLeavesItsButtonAndTheRestAsTheyWere()
        NameProfiles()
        Registry.CurrentUser.DeleteSubKeyTree(Profiles & "Profile3", False)
        Dim main As ralneNex.MainForm = ralneNex.My.MyProject.Forms.MainForm
        BringToFront(main)
        ' Naming stops at the missing Profile3, so buttons 3 to 5 keep the texts they had before,
        ' even though Profile4 and Profile5 still exist.
        Assert.Equal({"Home", "Quiet", "Meeting", "Outdoor", "Offline"}, {main.cmdProfile1.Text, main.cmdProfile2.Text, main.cmdProfile3.Text, main.cmdProfile4.Text, main.cmdProfile5.Text})
        ' The layout still runs after naming stops.
        Assert.Equal(180, main.cmdProfile5.Top)
    End Sub

    <Fact>
    Public Sub AButtonActivatesItsProfile()
        SetProfile(3, "Work", "Vibrate", "\Windows\Rings\Tune.mp3", "\My documents\My Ringtones\Message.wav")
        Dim main As ralneNex.MainForm = ralneNex.My.MyProject.Forms.MainForm
        ' A successful activation shows no message box.
        Assert.Empty(MessagesOf(Sub() Raise(main, "cmdProfile3_Click")))
        Assert.Equal("\Windows\Rings\Tune.mp3", Key("ControlPanel\Sounds\RingTone0").GetValue("Sound"))
        ' This script is the one listed for Vibrate in the theory below.
        Assert.Equal("av3w3r", Key("ControlPanel\Sounds\RingTone0").GetValue("Script"))
        Assert.Equal("\My documents\My Ringtones\Message.wav", Key("ControlPanel\Notifications\{A877D65B-239C-47a7-9304-0D347F580408}").GetValue("Wave"))
        Assert.Equal("Work", Key(Profiles & "General").GetValue("ActiveProfile"))
        Assert.Equal("Last Activated: Work", main.lblActiveProfile.Text)
    End Sub

    ''' <summary>
    ''' Loud and a missing Ring_Type both get the same script as Ring.
    ''' </summary>
    <Theory>
    <InlineData("Ring", "apw3r")>
    <InlineData("Increasing ring", "c50apw3c150r")>
    <InlineData("Ring once", "p")>
    <InlineData("Vibrate", "av3w3r")>
    <InlineData("Vibrate and ring", "av0pw3r")>
    <InlineData("Vibrate then ring", "v3w3apw3r")>
    <InlineData("None", "a")>
    <InlineData("Loud", "apw3r")>
    <InlineData(Nothing, "apw3r")>
    Public Sub EachRingTypeWritesItsScript(ByVal ringType As String, ByVal script As String)
        SetProfile(1, "Home", "Ring", "\Windows\Ring.mp3", "\Windows\Notify.wav")
        If ringType Is Nothing Then
            Key(Profiles & "Profile1").DeleteValue("Ring_Type")
        Else
            Key(Profiles & "Profile1").SetValue("Ring_Type", ringType)
        End If
        Assert.Empty(MessagesOf(Sub() ralneNex.Profile.ActivateProfile(1)))
        Assert.Equal(script, Key("ControlPanel\Sounds\RingTone0").GetValue("Script"))
    End Sub

    <Fact>
    Public Sub AMissingProfileOrToneIsNotActivated()
        Key(Profiles & "General").SetValue("ActiveProfile", "Home")
        Registry.CurrentUser.DeleteSubKeyTree(Profiles & "Profile4", False)
        Assert.Equal({"Error!: Unable to activate profile"}, MessagesOf(Sub() ralneNex.Profile.ActivateProfile(4)))
        SetProfile(5, "Night", "None", "\Windows\Ring.mp3", "\Windows\Notify.wav")
        Key(Profiles & "Profile5").DeleteValue("SMS_Tone")
        Assert.Equal({"Error!: Unable to activate profile"}, MessagesOf(Sub() ralneNex.Profile.ActivateProfile(5)))
        ' Neither failure overwrote the ActiveProfile value written at the start.
        Assert.Equal("Home", Key(Profiles & "General").GetValue("ActiveProfile"))
    End Sub
End Class
