Public Class frmMain

    ''' <summary>
    ''' The Settings field that holds each column's width, in column order.
    ''' </summary>
    Private ReadOnly ColumnFields() As String = {"presence", "name", "lastLogin", "clanName", "clanAbbr", "skillLevel", "points", "eloPRMax", "elo1v1", "elo1v1Max", "eloTeam", "eloTeamMax", "Note", "Url1", "Url2", "Url3"}

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        For i = 0 To ColumnFields.Length - 1
            lvwMain.Columns(i).Width = GetType(Settings).GetField(ColumnFields(i)).GetValue(MainSettings)
        Next

    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' While the window is maximized or minimized, RestoreBounds holds its normal place and size.
        Dim NormalBounds As Rectangle = If(WindowState = FormWindowState.Normal, Bounds, RestoreBounds)
        MainSettings.MainTop = NormalBounds.Top
        MainSettings.MainLeft = NormalBounds.Left
        MainSettings.MainWidth = NormalBounds.Width
        MainSettings.MainHeight = NormalBounds.Height
        MainSettings.MainWindowState = WindowState
        For i = 0 To ColumnFields.Length - 1
            GetType(Settings).GetField(ColumnFields(i)).SetValue(MainSettings, lvwMain.Columns(i).Width)
        Next
        SaveSetting(SettingsPath & "settings.xml")

    End Sub

    Public Sub SetUserEdit(ByVal Name As String, ByVal Note As String, ByVal Url1 As String, ByVal Url2 As String, ByVal Url3 As String)

    End Sub

End Class
