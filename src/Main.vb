' Starts the application and persists its settings as XML. Main builds a per-user folder under the
' roaming application data directory, loads settings.xml into the shared MainSettings if the file
' exists, applies the saved bounds and window state to the single shared frmMain instance and runs
' it. SaveSetting and LoadSetting serialize the whole Settings object with XmlSerializer.
' GetTrimString is a standalone helper that extracts the text between two markers.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Module Main
    Public MainSettings As New Settings
    Public SettingsPath As String
    Public f As New frmMain

    Sub Main()

        Application.EnableVisualStyles()

        ' The folder path ends in a backslash, so "settings.xml" can be appended directly;
        ' CreateDirectory does nothing if the folder already exists.
        SettingsPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.ProductName & "\"
        IO.Directory.CreateDirectory(SettingsPath)

        If IO.File.Exists(SettingsPath & "settings.xml") Then
            LoadSetting(SettingsPath & "settings.xml")
        End If

        ' Manual start position is needed, or Windows ignores the Top and Left assigned below.
        f.StartPosition = FormStartPosition.Manual

        ' The stored Integer is converted to FormWindowState, so 0 restores a normal window.
        f.WindowState = MainSettings.MainWindowState

        f.Top = MainSettings.MainTop
        f.Left = MainSettings.MainLeft
        f.Width = MainSettings.MainWidth
        f.Height = MainSettings.MainHeight

        Application.Run(f)

    End Sub

    ''' <summary>
    ''' 文字列の指定した箇所のみ返す
    ''' </summary>
    ''' <param name="Text">検索元</param>
    ''' <param name="Startstr">開始文字</param>
    ''' <param name="Endstr">終了文字</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetTrimString(ByVal Text As String, ByVal Startstr As String, ByVal Endstr As String) As String

        Dim StartIndex As Integer
        Dim EndIndex As Integer
        ' Example: Text "a[bc]d", Startstr "[", Endstr "]" gives StartIndex 1 then 2, EndIndex 4,
        ' result Substring(2, 2) = "bc"; for "[]" both indexes are 1 and "" is returned.
        StartIndex = Text.IndexOf(Startstr)
        If StartIndex = -1 Then
            Return ""
        Else
            StartIndex = StartIndex + Startstr.Length
            EndIndex = Text.IndexOf(Endstr, StartIndex)
            If EndIndex = -1 Then
                Return ""
            Else
                If EndIndex <= StartIndex Then
                    Return ""
                Else
                    Return Text.Substring(StartIndex, EndIndex - StartIndex)

                End If
            End If
        End If

        Return ""

    End Function

    Public Sub SaveSetting(ByVal Path As String)
        Dim serializer As New XmlSerializer(GetType(Settings))
        ' FileMode.Create overwrites any existing file.
        Dim fs As New FileStream(Path, System.IO.FileMode.Create)

        serializer.Serialize(fs, MainSettings)
        fs.Close()

    End Sub

    Public Sub LoadSetting(ByVal Path As String)
        Dim serializer As New XmlSerializer(GetType(Settings))
        Dim fs As New FileStream(Path, System.IO.FileMode.Open)

        ' Fields absent from the file keep the values from Settings.New, because XmlSerializer
        ' builds the object with that constructor. A malformed or partly written file leaves
        ' MainSettings as it was.
        Try
            MainSettings = serializer.Deserialize(fs)
        Catch ex As InvalidOperationException
        Finally
            fs.Close()
        End Try

    End Sub

End Module
