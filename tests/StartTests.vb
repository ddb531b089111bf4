<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub StartMakesTheDefaultMainFormTheMainForm()
        Dim app As New ralneNex.My.MyApplication()
        Dim appType As Type = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        appType.GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        Dim mainForm As Object = appType.GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app)
        Assert.Same(ralneNex.My.MyProject.Forms.MainForm, mainForm)
    End Sub
End Class
