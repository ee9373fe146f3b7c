<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmMain as Main starts it, with SettingsPath in a new temporary folder.
''' </summary>
Public Class MainWindowTests

    Public Sub New()
        SettingsPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(SettingsPath)
        MainSettings = New Settings
    End Sub

    ''' <summary>
    ''' The same steps as Main before Application.Run, then shows the window.
    ''' </summary>
    Private Sub Start()
        f = New frmMain
        f.StartPosition = FormStartPosition.Manual
        f.WindowState = MainSettings.MainWindowState
        f.Top = MainSettings.MainTop
        f.Left = MainSettings.MainLeft
        f.Width = MainSettings.MainWidth
        f.Height = MainSettings.MainHeight
        f.Show()
    End Sub

    <Fact>
    Sub ClosingSavesPlaceSizeAndWidthsForLoadSetting()
        Start()
        f.SetBounds(30, 40, 700, 500)
        f.chdClanName.Width = 155
        f.Close()
        MainSettings = New Settings
        LoadSetting(SettingsPath & "settings.xml")
        Assert.Equal({30, 40, 700, 500, 155}, {MainSettings.MainLeft, MainSettings.MainTop, MainSettings.MainWidth, MainSettings.MainHeight, MainSettings.clanName})
    End Sub

End Class
