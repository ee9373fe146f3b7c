<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmMain as Main starts it, with SettingsPath in a new temporary folder.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Each test gets its own folder and a fresh Settings, so none reads what another left; tests
    ''' run one at a time because all share SettingsPath and MainSettings.
    ''' </summary>
    Public Sub New()
        ' The trailing slash matters: frmMain builds its file paths as SettingsPath & "users.xml",
        ' with no separator of its own.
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

    Private Sub AddUsers(ParamArray Names() As String)
        For Each Name In Names
            f.txtUserName.Text = Name
            ' Going through the button makes names pass the same trim, duplicate check and sort as
            ' a user's entry.
            f.cmdAdd.PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' Each row's name, note, URL1, URL2 and URL3, ordered by name.
    ''' </summary>
    Private Function UserCells() As String()()
        Return f.lvwMain.Items.Cast(Of ListViewItem).Select(Function(Item) {f.chdName, f.chdNote, f.chdUrl1, f.chdUrl2, f.chdUrl3}.Select(Function(c) Item.SubItems(c.Index).Text).ToArray).OrderBy(Function(Cells) Cells(0)).ToArray
    End Function

    <Fact>
    Sub ClosingSavesPlaceSizeAndWidthsForLoadSetting()
        Start()
        ' The window is in Normal state here, so FormClosing saves Bounds, and these four numbers
        ' come back unchanged.
        f.SetBounds(30, 40, 700, 500)
        f.chdClanName.Width = 155
        f.Close()
        MainSettings = New Settings
        LoadSetting(SettingsPath & "settings.xml")
        Assert.Equal({30, 40, 700, 500, 155}, {MainSettings.MainLeft, MainSettings.MainTop, MainSettings.MainWidth, MainSettings.MainHeight, MainSettings.clanName})
        ' Cutting the file to 300 characters leaves malformed XML; loading and saving it must not
        ' throw, and MainLeft is expected to read 50 afterwards.
        File.WriteAllText(SettingsPath & "settings.xml", File.ReadAllText(SettingsPath & "settings.xml").Substring(0, 300))
        MainSettings = New Settings
        LoadSetting(SettingsPath & "settings.xml")
        SaveSetting(SettingsPath & "settings.xml")
        Assert.Equal(50, MainSettings.MainLeft)
    End Sub

    <Fact>
    Sub AddSkipsEmptyAndRepeatedNames()
        Start()
        ' " " is trimmed to empty and dropped like ""; the second Bravo is dropped because
        ' FindUser already finds a row with that name.
        AddUsers("Bravo", "", " ", "Alpha", "Bravo")
        Assert.Equal({"Alpha", "Bravo"}, UserCells().Select(Function(Cells) Cells(0)))
    End Sub

    <Fact>
    Sub EditDialogOkWritesNoteAndUrlsIntoTheRow()
        Start()
        AddUsers("Alpha", "Bravo")
        f.lvwMain.Items.Cast(Of ListViewItem).First(Function(Item) Item.SubItems(f.chdName.Index).Text = "Bravo").Selected = True
        Dim dlg As New frmUserEdit
        ' Show rather than ShowDialog keeps the dialog modeless, so the test can fill it in and
        ' press OK on this thread.
        dlg.Show()
        dlg.txtNote.Text = "note"
        dlg.txtUrl2.Text = "http://u2"
        dlg.cmdOK.PerformClick()
        Assert.Equal({({"Alpha", "", "", "", ""}), ({"Bravo", "note", "", "http://u2", ""})}, UserCells())
    End Sub

    <Fact>
    Sub UsersWithNotesAndUrlsComeBackAfterCloseAndStart()
        Start()
        AddUsers("Alpha", "Bravo")
        f.SetUserEdit("Bravo", "n", "u1", "u2", "u3")
        f.Close()
        Start()
        Assert.Equal({({"Alpha", "", "", "", ""}), ({"Bravo", "n", "u1", "u2", "u3"})}, UserCells())
        f.Close()
        ' Two hundred characters leave users.xml malformed, so Deserialize throws
        ' InvalidOperationException, which Load catches.
        File.WriteAllText(SettingsPath & "users.xml", File.ReadAllText(SettingsPath & "users.xml").Substring(0, 200))
        ' Form.Show hands an exception in Load to Application.ThreadException.
        Dim Thrown As Exception = Nothing
        Dim Catcher As Threading.ThreadExceptionEventHandler = Sub(o, e) Thrown = e.Exception
        AddHandler Application.ThreadException, Catcher
        Start()
        RemoveHandler Application.ThreadException, Catcher
        Assert.Null(Thrown)
        ' Deserialize fails before returning the list, so not even the users before the cut are
        ' added.
        Assert.Empty(UserCells())
    End Sub

    <Fact>
    Sub CheckFillsKnownUserAndLogsUnknownUserAndUnreachableServer()
        Dim Listener As New Net.HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:18080/")
        Listener.Start()
        Task.Run(Sub()
                     Do
                         Dim Context As Net.HttpListenerContext = Listener.GetContext()
                         Dim Query = Context.Request.QueryString
                         ' Only Alpha's answer holds a <name> element, so Zed takes cmdCheck's
                         ' unknown-user branch; clanName echoes the game parameter to show it
                         ' reached the query.
                         Dim Body() As Byte = System.Text.Encoding.UTF8.GetBytes(If(Query("name") = "Alpha", "<presence>online</presence><name>Alpha</name><clanName>game" & Query("game") & "</clanName>", "<user></user>"))
                         Context.Response.OutputStream.Write(Body, 0, Body.Length)
                         Context.Response.Close()
                     Loop
                 End Sub)
        Global.ESOUserChecker.My.MySettings.Default("ServerUrl") = "http://127.0.0.1:18080/user"
        Start()
        AddUsers("Alpha", "Zed")
        f.cboGameType.SelectedIndex = 1
        f.cmdCheck.PerformClick()
        Dim Rows = f.lvwMain.Items.Cast(Of ListViewItem).OrderBy(Function(Item) Item.SubItems(f.chdName.Index).Text).ToArray
        Assert.Equal({"online", "game1"}, {Rows(0).SubItems(f.chdPresence.Index).Text, Rows(0).SubItems(f.chdClanName.Index).Text})
        Assert.Equal("ユーザーが見つかりません", Rows(1).SubItems(f.chdPresence.Index).Text)
        Assert.Contains("Zed ユーザーが見つかりません", f.txtLog.Text)
        ' With the listener stopped, each request fails with a WebException, which cmdCheck logs
        ' as an error line instead of throwing.
        Listener.Stop()
        f.cmdCheck.PerformClick()
        Assert.Contains("Alpha エラー", f.txtLog.Text)
    End Sub

    <Fact>
    Sub HeaderClickSortsNumbersAndDatesAndReversesOnSecondClick()
        Start()
        AddUsers("A", "B", "C")
        Dim Rows = f.lvwMain.Items.Cast(Of ListViewItem).ToDictionary(Function(Item) Item.SubItems(f.chdName.Index).Text)
        ' In Integer mode 10 sorts above 2, though as text "10" comes first; C keeps the "0"
        ' CellText gave its empty cell, so ascending gives C,B,A.
        Rows("A").SubItems(f.chdSkillLevel.Index).Text = "10"
        Rows("A").SubItems(f.chdLastLogin.Index).Text = "2026-12-02 10:00:00"
        Rows("B").SubItems(f.chdSkillLevel.Index).Text = "2"
        Rows("B").SubItems(f.chdLastLogin.Index).Text = "2026-12-02 9:00:00"
        ' OnColumnClick is protected, so reflection calls it to raise ColumnClick as a header
        ' click would.
        Dim ClickHeader = Sub(Column As ColumnHeader) GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lvwMain, {New ColumnClickEventArgs(Column.Index)})
        Dim Names = Function() String.Join(",", f.lvwMain.Items.Cast(Of ListViewItem).Select(Function(Item) Item.SubItems(f.chdName.Index).Text))
        ClickHeader(f.chdSkillLevel)
        Assert.Equal("C,B,A", Names())
        ClickHeader(f.chdSkillLevel)
        Assert.Equal("A,B,C", Names())
        ClickHeader(f.chdLastLogin)
        ' A,B,C is descending date order (A 10:00, B 9:00, C DateTime.MinValue), so the reversed
        ' order from the second click is expected to carry over.
        Assert.Equal("A,B,C", Names())
        f.Close()
        ' FormClosing stores Sorter.Column, and 2 is the last login column's place in
        ' ColumnFields.
        Assert.Equal(2, MainSettings.SortType)
    End Sub

End Class
