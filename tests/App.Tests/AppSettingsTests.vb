Public Class AppSettingsTests

    'App's My.Application is made per thread, so both cases run in one test on one thread.
    <Fact>
    Public Sub ShutdownSavesMySettingsOnlyWhenSaveMySettingsOnExitIsOn()
        Dim saves As Integer = 0
        AddHandler Global.My.Settings.SettingsSaving, Sub(sender, e) saves += 1
        Dim shutdown As MethodInfo = GetType(WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.Instance Or BindingFlags.NonPublic)

        shutdown.Invoke(Global.My.Application, Nothing)
        Assert.Equal(1, saves)

        Global.My.Application.SaveMySettingsOnExit = False
        shutdown.Invoke(Global.My.Application, Nothing)
        Assert.Equal(1, saves)
    End Sub
End Class
