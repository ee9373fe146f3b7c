<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cboGameType = New System.Windows.Forms.ComboBox()
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.chkLogView = New System.Windows.Forms.CheckBox()
        Me.chkGridView = New System.Windows.Forms.CheckBox()
        Me.spcMain = New System.Windows.Forms.SplitContainer()
        Me.lvwMain = New System.Windows.Forms.ListView()
        Me.chdPresence = New System.Windows.Forms.ColumnHeader()
        Me.chdName = New System.Windows.Forms.ColumnHeader()
        Me.chdLastLogin = New System.Windows.Forms.ColumnHeader()
        Me.chdClanName = New System.Windows.Forms.ColumnHeader()
        Me.chdClanAbbr = New System.Windows.Forms.ColumnHeader()
        Me.chdSkillLevel = New System.Windows.Forms.ColumnHeader()
        Me.chdPoints = New System.Windows.Forms.ColumnHeader()
        Me.chdEloPRMax = New System.Windows.Forms.ColumnHeader()
        Me.chdElo1v1 = New System.Windows.Forms.ColumnHeader()
        Me.chdElo1v1Max = New System.Windows.Forms.ColumnHeader()
        Me.chdEloTeam = New System.Windows.Forms.ColumnHeader()
        Me.chdEloTeamMax = New System.Windows.Forms.ColumnHeader()
        Me.chdNote = New System.Windows.Forms.ColumnHeader()
        Me.chdUrl1 = New System.Windows.Forms.ColumnHeader()
        Me.chdUrl2 = New System.Windows.Forms.ColumnHeader()
        Me.chdUrl3 = New System.Windows.Forms.ColumnHeader()
        Me.cmsMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrl1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrl2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUrl3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtLog = New System.Windows.Forms.TextBox()
        CType(Me.spcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcMain.Panel1.SuspendLayout()
        Me.spcMain.Panel2.SuspendLayout()
        Me.spcMain.SuspendLayout()
        Me.cmsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUserName
        '
        Me.txtUserName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtUserName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtUserName.Location = New System.Drawing.Point(12, 10)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(150, 19)
        Me.txtUserName.TabIndex = 0
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(168, 8)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "追加"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cboGameType
        '
        Me.cboGameType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGameType.FormattingEnabled = True
        Me.cboGameType.Items.AddRange(New Object() {"ゲームタイプ1", "ゲームタイプ2", "ゲームタイプ3"})
        Me.cboGameType.Location = New System.Drawing.Point(262, 10)
        Me.cboGameType.Name = "cboGameType"
        Me.cboGameType.Size = New System.Drawing.Size(100, 20)
        Me.cboGameType.TabIndex = 2
        '
        'cmdCheck
        '
        Me.cmdCheck.Location = New System.Drawing.Point(368, 8)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(75, 23)
        Me.cmdCheck.TabIndex = 3
        Me.cmdCheck.Text = "チェック"
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'chkLogView
        '
        Me.chkLogView.AutoSize = True
        Me.chkLogView.Location = New System.Drawing.Point(462, 12)
        Me.chkLogView.Name = "chkLogView"
        Me.chkLogView.Size = New System.Drawing.Size(80, 16)
        Me.chkLogView.TabIndex = 4
        Me.chkLogView.Text = "ログ表示"
        Me.chkLogView.UseVisualStyleBackColor = True
        '
        'chkGridView
        '
        Me.chkGridView.AutoSize = True
        Me.chkGridView.Location = New System.Drawing.Point(552, 12)
        Me.chkGridView.Name = "chkGridView"
        Me.chkGridView.Size = New System.Drawing.Size(80, 16)
        Me.chkGridView.TabIndex = 5
        Me.chkGridView.Text = "グリッド線"
        Me.chkGridView.UseVisualStyleBackColor = True
        '
        'spcMain
        '
        Me.spcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spcMain.Location = New System.Drawing.Point(12, 37)
        Me.spcMain.Name = "spcMain"
        Me.spcMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.spcMain.Panel1.Controls.Add(Me.lvwMain)
        Me.spcMain.Panel2.Controls.Add(Me.txtLog)
        Me.spcMain.Panel2Collapsed = True
        Me.spcMain.Size = New System.Drawing.Size(860, 512)
        Me.spcMain.SplitterDistance = 400
        Me.spcMain.TabIndex = 6
        '
        'lvwMain
        '
        Me.lvwMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdPresence, Me.chdName, Me.chdLastLogin, Me.chdClanName, Me.chdClanAbbr, Me.chdSkillLevel, Me.chdPoints, Me.chdEloPRMax, Me.chdElo1v1, Me.chdElo1v1Max, Me.chdEloTeam, Me.chdEloTeamMax, Me.chdNote, Me.chdUrl1, Me.chdUrl2, Me.chdUrl3})
        Me.lvwMain.ContextMenuStrip = Me.cmsMain
        Me.lvwMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwMain.FullRowSelect = True
        Me.lvwMain.HideSelection = False
        Me.lvwMain.Location = New System.Drawing.Point(0, 0)
        Me.lvwMain.MultiSelect = False
        Me.lvwMain.Name = "lvwMain"
        Me.lvwMain.Size = New System.Drawing.Size(860, 400)
        Me.lvwMain.TabIndex = 0
        Me.lvwMain.UseCompatibleStateImageBehavior = False
        Me.lvwMain.View = System.Windows.Forms.View.Details
        '
        'chdPresence
        '
        Me.chdPresence.Text = "状態"
        '
        'chdName
        '
        Me.chdName.Text = "名前"
        '
        'chdLastLogin
        '
        Me.chdLastLogin.Text = "最終ログイン"
        '
        'chdClanName
        '
        Me.chdClanName.Text = "クラン名"
        '
        'chdClanAbbr
        '
        Me.chdClanAbbr.Text = "クラン略称"
        '
        'chdSkillLevel
        '
        Me.chdSkillLevel.Text = "スキルレベル"
        '
        'chdPoints
        '
        Me.chdPoints.Text = "ポイント"
        '
        'chdEloPRMax
        '
        Me.chdEloPRMax.Text = "最高PR"
        '
        'chdElo1v1
        '
        Me.chdElo1v1.Text = "1v1"
        '
        'chdElo1v1Max
        '
        Me.chdElo1v1Max.Text = "最高1v1"
        '
        'chdEloTeam
        '
        Me.chdEloTeam.Text = "チーム"
        '
        'chdEloTeamMax
        '
        Me.chdEloTeamMax.Text = "最高チーム"
        '
        'chdNote
        '
        Me.chdNote.Text = "備考"
        '
        'chdUrl1
        '
        Me.chdUrl1.Text = "URL1"
        '
        'chdUrl2
        '
        Me.chdUrl2.Text = "URL2"
        '
        'chdUrl3
        '
        Me.chdUrl3.Text = "URL3"
        '
        'cmsMain
        '
        Me.cmsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdit, Me.mnuRemove, Me.mnuUrl1, Me.mnuUrl2, Me.mnuUrl3})
        Me.cmsMain.Name = "cmsMain"
        Me.cmsMain.Size = New System.Drawing.Size(137, 114)
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(136, 22)
        Me.mnuEdit.Text = "編集"
        '
        'mnuRemove
        '
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(136, 22)
        Me.mnuRemove.Text = "削除"
        '
        'mnuUrl1
        '
        Me.mnuUrl1.Name = "mnuUrl1"
        Me.mnuUrl1.Size = New System.Drawing.Size(136, 22)
        Me.mnuUrl1.Text = "URL1を開く"
        '
        'mnuUrl2
        '
        Me.mnuUrl2.Name = "mnuUrl2"
        Me.mnuUrl2.Size = New System.Drawing.Size(136, 22)
        Me.mnuUrl2.Text = "URL2を開く"
        '
        'mnuUrl3
        '
        Me.mnuUrl3.Name = "mnuUrl3"
        Me.mnuUrl3.Size = New System.Drawing.Size(136, 22)
        Me.mnuUrl3.Text = "URL3を開く"
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(0, 0)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(860, 108)
        Me.txtLog.TabIndex = 0
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.spcMain)
        Me.Controls.Add(Me.chkGridView)
        Me.Controls.Add(Me.chkLogView)
        Me.Controls.Add(Me.cmdCheck)
        Me.Controls.Add(Me.cboGameType)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtUserName)
        Me.Name = "frmMain"
        Me.Text = "ESOUserChecker"
        Me.spcMain.Panel1.ResumeLayout(False)
        Me.spcMain.Panel2.ResumeLayout(False)
        Me.spcMain.Panel2.PerformLayout()
        CType(Me.spcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcMain.ResumeLayout(False)
        Me.cmsMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cboGameType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCheck As System.Windows.Forms.Button
    Friend WithEvents chkLogView As System.Windows.Forms.CheckBox
    Friend WithEvents chkGridView As System.Windows.Forms.CheckBox
    Friend WithEvents spcMain As System.Windows.Forms.SplitContainer
    Friend WithEvents lvwMain As System.Windows.Forms.ListView
    Friend WithEvents chdPresence As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdLastLogin As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdClanName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdClanAbbr As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdSkillLevel As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdPoints As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdEloPRMax As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdElo1v1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdElo1v1Max As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdEloTeam As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdEloTeamMax As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdNote As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdUrl1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdUrl2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chdUrl3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmsMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrl1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrl2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUrl3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
End Class
