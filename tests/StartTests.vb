<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Checks start-up: which form the application makes its main form, and what loading that form
''' shows.
''' </summary>
Public Class StartTests
    Inherits ProgramTests

    <Fact>
    Public Sub StartMakesTheDefaultMainFormTheMainForm()
        Dim app As New ralneNex.My.MyApplication()
        Dim appType As Type = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        ' OnCreateMainForm and MainForm are protected, so both are reached by reflection on the
        ' base class.
        appType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim mainForm As Object = appType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Assert.Same(ralneNex.My.MyProject.Forms.MainForm, mainForm)
    End Sub

    <Fact>
    Public Sub LoadShowsTheVersionTheExpiryNoticeAndTheLastActivatedProfile()
        Key(Profiles & "General").DeleteValue("ActiveProfile", False)
        Dim main As ralneNex.MainForm = ralneNex.My.MyProject.Forms.MainForm
        AddHandler main.FormClosing, AddressOf DeclineExit
        Dim messages As List(Of String) = MessagesOf(Sub() main.Show())
        ' Single also proves that exactly one message box is shown on load.
        Assert.StartsWith("Version expired!: Please get a newer version of this application", messages.Single())
        Assert.Equal("Profiles 0.9.3 beta", main.Text)
        Assert.Equal("Last Activated: None", main.lblActiveProfile.Text)

        Key(Profiles & "General").SetValue("ActiveProfile", "Meeting")
        ' Dropping the default instance makes the next access build a new form, so Load runs again
        ' and reads Meeting.
        ralneNex.My.MyProject.Forms.MainForm = Nothing
        Assert.Equal("Last Activated: Meeting", ShowMainScreen().lblActiveProfile.Text)
    End Sub
End Class
