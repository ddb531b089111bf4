''' <summary>
''' Joins the tests to the program: its handlers called as the forms' events call them, its message
''' boxes answered, its registry keys, and a fresh set of default forms for each test.
''' </summary>
Public MustInherit Class ProgramTests
    Implements IDisposable

    Protected Const Profiles As String = "Software\team.landerio\landerio Profiles\"
    Protected Shared ReadOnly Names As String() = {"Home", "Quiet", "Work", "Car", "Night"}

    ''' <summary>Calls a form's event handler by name, as its event would.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {target, EventArgs.Empty})
    End Sub

    ''' <summary>Raises Activated, as the platform does when a form comes to the front.</summary>
    Protected Shared Sub BringToFront(ByVal form As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Runs an action, closing each message box that it shows; returns their captions and texts.</summary>
    Protected Shared Function MessagesOf(ByVal action As Action) As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    messages.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    ''' <summary>
    ''' Shows the main screen behind the expiry check: the notice is answered and the application
    ''' exit that follows it is declined, so the rest of the program can be reached.
    ''' </summary>
    Protected Shared Function ShowMainScreen() As ralneNex.MainForm
        Dim main As ralneNex.MainForm = ralneNex.My.MyProject.Forms.MainForm
        AddHandler main.FormClosing, AddressOf DeclineExit
        MessagesOf(Sub() main.Show())
        Return main
    End Function

    Protected Shared Sub DeclineExit(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
    End Sub

    Protected Shared Function Key(ByVal name As String) As RegistryKey
        Return Registry.CurrentUser.CreateSubKey(name)
    End Function

    ''' <summary>Writes a whole profile, as Personalise saves it.</summary>
    Protected Shared Sub SetProfile(ByVal index As Integer, ByVal name As String, ByVal ringType As String, ByVal ring As String, ByVal sms As String, Optional ByVal generalSound As String = "Normal")
        Dim profile As RegistryKey = Key(Profiles & "Profile" & index)
        profile.SetValue("Profile_Name", name)
        profile.SetValue("Ring_Type", ringType)
        profile.SetValue("Phone_Ring", ring)
        profile.SetValue("SMS_Tone", sms)
        profile.SetValue("General_Sound", generalSound)
        profile.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        With ralneNex.My.MyProject.Forms
            .MainForm = Nothing
            .Personalise = Nothing
            .About = Nothing
            .Test = Nothing
        End With
    End Sub
End Class
