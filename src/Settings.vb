''' <summary>
''' Holds every persisted option as public fields so XmlSerializer can write and read them without
''' extra attributes. Main reads MainTop, MainLeft, MainWidth, MainHeight and MainWindowState to
''' place the main window. The remaining fields are plain integers and flags whose meaning is
''' decided by the code that reads them. The constructor and Init assign identical defaults, so a
''' change to one default must be repeated in the other.
''' </summary>
Public Class Settings
    Public MainTop As Integer
    Public MainLeft As Integer
    Public MainWidth As Integer
    Public MainHeight As Integer
    Public MainWindowState As Integer
    Public presence As Integer
    Public name As Integer
    Public lastLogin As Integer
    Public clanName As Integer
    Public clanAbbr As Integer
    Public skillLevel As Integer
    Public points As Integer
    Public eloPRMax As Integer
    Public elo1v1 As Integer
    Public elo1v1Max As Integer
    Public eloTeam As Integer
    Public eloTeamMax As Integer
    Public Note As Integer
    Public Url1 As Integer
    Public Url2 As Integer
    Public Url3 As Integer
    Public SortType As Integer
    Public GameType As Integer
    Public GridView As Boolean
    Public LogView As Boolean
    Public LogSplit As Integer

    ''' <summary>
    ''' XmlSerializer requires this public parameterless constructor to create the object before
    ''' filling it.
    ''' </summary>
    Public Sub New()
        MainTop = 50
        MainLeft = 50
        MainWidth = 900
        MainHeight = 600
        MainWindowState = 0
        presence = 60
        name = 60
        lastLogin = 140
        clanName = 120
        clanAbbr = 60
        skillLevel = 60
        points = 60
        eloPRMax = 60
        elo1v1 = 60
        elo1v1Max = 60
        eloTeam = 60
        eloTeamMax = 60
        Note = 150
        Url1 = 100
        Url2 = 100
        Url3 = 100
        SortType = 0
        GameType = 2
        GridView = False
        LogView = False
        LogSplit = 400
    End Sub

    ''' <summary>
    ''' Resets an existing instance in place to the constructor defaults, for example 900 by 600 at
    ''' 50, 50.
    ''' </summary>
    Public Sub Init()
        MainTop = 50
        MainLeft = 50
        MainWidth = 900
        MainHeight = 600
        MainWindowState = 0
        presence = 60
        name = 60
        lastLogin = 140
        clanName = 120
        clanAbbr = 60
        skillLevel = 60
        points = 60
        eloPRMax = 60
        elo1v1 = 60
        elo1v1Max = 60
        eloTeam = 60
        eloTeamMax = 60
        Note = 150
        Url1 = 100
        Url2 = 100
        Url3 = 100
        SortType = 0
        GameType = 2
        GridView = False
        LogView = False
        LogSplit = 400
    End Sub

End Class
