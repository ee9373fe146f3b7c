Public Class frmMain

    ''' <summary>
    ''' The Settings field that holds each column's width, in column order.
    ''' </summary>
    Private ReadOnly ColumnFields() As String = {"presence", "name", "lastLogin", "clanName", "clanAbbr", "skillLevel", "points", "eloPRMax", "elo1v1", "elo1v1Max", "eloTeam", "eloTeamMax", "Note", "Url1", "Url2", "Url3"}

    ''' <summary>
    ''' How each column is compared when the list is sorted by it, in column order.
    ''' </summary>
    Private ReadOnly ColumnModes() As ListViewItemComparer.ComparerMode = {ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.Integer, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String}

    Private Sorter As ListViewItemComparer

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        For i = 0 To ColumnFields.Length - 1
            lvwMain.Columns(i).Width = GetType(Settings).GetField(ColumnFields(i)).GetValue(MainSettings)
        Next
        txtUserName.AutoCompleteCustomSource.AddRange(New XmlSerializer(GetType(String())).Deserialize(New StringReader(My.Resources.usersuggest)))
        cboGameType.SelectedIndex = MainSettings.GameType
        chkLogView.Checked = MainSettings.LogView
        chkGridView.Checked = MainSettings.GridView
        Sorter = New ListViewItemComparer(MainSettings.SortType, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        Sorter.ColumnModes = ColumnModes
        lvwMain.ListViewItemSorter = Sorter

        ' Without the file, or with a malformed or partly written one, the list starts empty.
        If File.Exists(SettingsPath & "users.xml") Then
            Using fs As New FileStream(SettingsPath & "users.xml", FileMode.Open)
                Try
                    For Each User As String() In New XmlSerializer(GetType(List(Of String()))).Deserialize(fs)
                        AddUser(User(0))
                        SetUserEdit(User(0), User(1), User(2), User(3), User(4))
                    Next
                Catch ex As InvalidOperationException
                End Try
            End Using
            lvwMain.Sort()
        End If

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
        MainSettings.GameType = cboGameType.SelectedIndex
        MainSettings.LogView = chkLogView.Checked
        MainSettings.GridView = chkGridView.Checked
        MainSettings.SortType = Sorter.Column
        If chkLogView.Checked Then MainSettings.LogSplit = spcMain.SplitterDistance
        SaveSetting(SettingsPath & "settings.xml")

        ' Each user is kept as {name, note, URL1, URL2, URL3}.
        Dim Users As New List(Of String())
        For Each Item As ListViewItem In lvwMain.Items
            Users.Add({Item.SubItems(chdName.Index).Text, Item.SubItems(chdNote.Index).Text, Item.SubItems(chdUrl1.Index).Text, Item.SubItems(chdUrl2.Index).Text, Item.SubItems(chdUrl3.Index).Text})
        Next
        Using fs As New FileStream(SettingsPath & "users.xml", FileMode.Create)
            Dim serializer As New XmlSerializer(GetType(List(Of String())))
            serializer.Serialize(fs, Users)
        End Using

    End Sub

    Public Sub SetUserEdit(ByVal Name As String, ByVal Note As String, ByVal Url1 As String, ByVal Url2 As String, ByVal Url3 As String)

        Dim Item As ListViewItem = FindUser(Name)
        Item.SubItems(chdNote.Index).Text = Note
        Item.SubItems(chdUrl1.Index).Text = Url1
        Item.SubItems(chdUrl2.Index).Text = Url2
        Item.SubItems(chdUrl3.Index).Text = Url3

    End Sub

    Private Function FindUser(ByVal Name As String) As ListViewItem

        For Each Item As ListViewItem In lvwMain.Items
            If Item.SubItems(chdName.Index).Text = Name Then Return Item
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' An empty name, or a name already listed, adds nothing: SetUserEdit finds a row by its name.
    ''' </summary>
    Private Sub AddUser(ByVal Name As String)

        If Name = "" OrElse FindUser(Name) IsNot Nothing Then Return
        Dim Cells() As String = Enumerable.Range(0, ColumnFields.Length).Select(Function(i) CellText(i, "")).ToArray
        Cells(chdName.Index) = Name
        lvwMain.Items.Add(New ListViewItem(Cells))

    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        AddUser(txtUserName.Text.Trim)
        txtUserName.Clear()
        lvwMain.Sort()

    End Sub

    ''' <summary>
    ''' The menu opens only on a selected row, which each item acts on.
    ''' </summary>
    Private Sub cmsMain_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsMain.Opening

        e.Cancel = lvwMain.SelectedItems.Count = 0

    End Sub

    Private Sub mnuEdit_Click(sender As Object, e As EventArgs) Handles mnuEdit.Click

        Dim dlg As New frmUserEdit
        dlg.ShowDialog(Me)
        ' Under Mono, frmUserEdit's Dispose on OK ends the dialog but leaves this window disabled.
        Enabled = True

    End Sub

    Private Sub mnuRemove_Click(sender As Object, e As EventArgs) Handles mnuRemove.Click

        lvwMain.SelectedItems(0).Remove()

    End Sub

    Private Sub mnuUrl_Click(sender As Object, e As EventArgs) Handles mnuUrl1.Click, mnuUrl2.Click, mnuUrl3.Click

        Dim Url As String = lvwMain.SelectedItems(0).SubItems(chdUrl1.Index + Array.IndexOf({mnuUrl1, mnuUrl2, mnuUrl3}, sender)).Text
        If Url <> "" Then Process.Start(Url)

    End Sub

    Private Sub chkLogView_CheckedChanged(sender As Object, e As EventArgs) Handles chkLogView.CheckedChanged

        ' While the log pane is hidden, MainSettings.LogSplit keeps the splitter's place: Mono
        ' drops SplitterDistance while a panel is collapsed.
        If chkLogView.Checked Then
            spcMain.Panel2Collapsed = False
            spcMain.SplitterDistance = MainSettings.LogSplit
        Else
            MainSettings.LogSplit = spcMain.SplitterDistance
            spcMain.Panel2Collapsed = True
        End If

    End Sub

    ''' <summary>
    ''' Asks the server about each listed user. The answer has an element for each field of the
    ''' columns presence to eloTeamMax, named as in Settings; without them the name is unknown.
    ''' </summary>
    Private Sub cmdCheck_Click(sender As Object, e As EventArgs) Handles cmdCheck.Click

        Using Client As New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}
            For Each Item As ListViewItem In lvwMain.Items
                Dim Name As String = Item.SubItems(chdName.Index).Text
                Dim Result As String = "OK"
                Try
                    Dim Answer As String = Client.DownloadString(My.Settings.ServerUrl & "?game=" & cboGameType.SelectedIndex & "&name=" & Uri.EscapeDataString(Name))
                    If Answer.Contains("<name>") Then
                        For i = 0 To chdEloTeamMax.Index
                            Item.SubItems(i).Text = CellText(i, GetTrimString(Answer, "<" & ColumnFields(i) & ">", "</" & ColumnFields(i) & ">"))
                        Next
                    Else
                        Result = "ユーザーが見つかりません"
                        Item.SubItems(chdPresence.Index).Text = Result
                    End If
                Catch ex As Net.WebException
                    Result = "エラー: " & ex.Message
                End Try
                txtLog.AppendText(Now.ToString & " " & Name & " " & Result & vbCrLf)
            Next
        End Using
        lvwMain.Sort()

    End Sub

    ''' <summary>
    ''' The value, or where it is empty (not checked yet, or not sent) one that the column's
    ''' sort mode can read.
    ''' </summary>
    Private Function CellText(ByVal Column As Integer, ByVal Value As String) As String

        If Value <> "" Then Return Value
        Select Case ColumnModes(Column)
            Case ListViewItemComparer.ComparerMode.Integer
                Return "0"
            Case ListViewItemComparer.ComparerMode.DateTime
                Return DateTime.MinValue.ToString
        End Select
        Return ""

    End Function

    ''' <summary>
    ''' A second click on the same column reverses the order: the Column setter does that.
    ''' </summary>
    Private Sub lvwMain_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvwMain.ColumnClick

        Sorter.Column = e.Column
        lvwMain.Sort()

    End Sub

    Private Sub chkGridView_CheckedChanged(sender As Object, e As EventArgs) Handles chkGridView.CheckedChanged

        lvwMain.GridLines = chkGridView.Checked

    End Sub

End Class
