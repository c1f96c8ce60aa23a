''' <summary>
''' Starts the application, exits it once idle, and asserts the settings-saving event fired.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ClosingTheMainWindowSavesTheSettings()
        Dim saved = False
        AddHandler My.Settings.SettingsSaving, Sub() saved = True
        ' Exiting at the first idle moment lets Run return instead of blocking the test.
        AddHandler Application.Idle, Sub() Application.Exit()
        My.MyProject.Application.Run(New String() {})
        Assert.True(saved)
    End Sub
End Class
