<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintScreenViewer
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintScreenViewer))
        Me.hsbTimerTimely = New System.Windows.Forms.HScrollBar()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblFileNameTimely = New System.Windows.Forms.Label()
        Me.pnlTimely = New System.Windows.Forms.Panel()
        Me.lblPathNameTimely = New System.Windows.Forms.Label()
        Me.cmdSelectPathTimely = New System.Windows.Forms.Button()
        Me.lblMach = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSpeedTimely = New System.Windows.Forms.Label()
        Me.hsbSpeedTimely = New System.Windows.Forms.HScrollBar()
        Me.cmdLastTimely = New System.Windows.Forms.Button()
        Me.cmdFastForwardTimely = New System.Windows.Forms.Button()
        Me.cmdForwardTimely = New System.Windows.Forms.Button()
        Me.cmdStopTimely = New System.Windows.Forms.Button()
        Me.cmdRewindTimely = New System.Windows.Forms.Button()
        Me.cmdFirstRewindTimely = New System.Windows.Forms.Button()
        Me.cmdFirstTimely = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.cmdPaint = New System.Windows.Forms.Button()
        Me.cmdMenuOpen = New System.Windows.Forms.Button()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.cmdQuit = New System.Windows.Forms.Button()
        Me.cmdFullScreen = New System.Windows.Forms.CheckBox()
        Me.cmdHelp = New System.Windows.Forms.CheckBox()
        Me.cmdEdit = New System.Windows.Forms.CheckBox()
        Me.cmdTurn = New System.Windows.Forms.CheckBox()
        Me.cmdTimely = New System.Windows.Forms.CheckBox()
        Me.cmdMenuClose = New System.Windows.Forms.Button()
        Me.pnlTurn = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.hsbPlaceSelector = New System.Windows.Forms.HScrollBar()
        Me.lblPathNameTurn = New System.Windows.Forms.Label()
        Me.cmdSelectPathTurn = New System.Windows.Forms.Button()
        Me.lblFileNameTurn = New System.Windows.Forms.Label()
        Me.lblSpeedTurn = New System.Windows.Forms.Label()
        Me.hsbSpeedTurn = New System.Windows.Forms.HScrollBar()
        Me.cmdLastTurn = New System.Windows.Forms.Button()
        Me.cmdFastForwardTurn = New System.Windows.Forms.Button()
        Me.cmdForwardTurn = New System.Windows.Forms.Button()
        Me.cmdStopTurn = New System.Windows.Forms.Button()
        Me.cmdRewindTurn = New System.Windows.Forms.Button()
        Me.cmdFirstRewindTurn = New System.Windows.Forms.Button()
        Me.cmdFirstTurn = New System.Windows.Forms.Button()
        Me.pnlHelp = New System.Windows.Forms.Panel()
        Me.lnkRegistry = New System.Windows.Forms.LinkLabel()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.lnkDemand = New System.Windows.Forms.LinkLabel()
        Me.lnkContents = New System.Windows.Forms.LinkLabel()
        Me.optFileType1 = New System.Windows.Forms.RadioButton()
        Me.optFileType2 = New System.Windows.Forms.RadioButton()
        Me.optFileType3 = New System.Windows.Forms.RadioButton()
        Me.optFileType4 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optFileType5 = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimely.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.pnlTurn.SuspendLayout()
        Me.pnlHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'hsbTimerTimely
        '
        Me.hsbTimerTimely.LargeChange = 2
        Me.hsbTimerTimely.Location = New System.Drawing.Point(14, 152)
        Me.hsbTimerTimely.Maximum = 10
        Me.hsbTimerTimely.Name = "hsbTimerTimely"
        Me.hsbTimerTimely.Size = New System.Drawing.Size(308, 24)
        Me.hsbTimerTimely.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(798, 430)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'lblFileNameTimely
        '
        Me.lblFileNameTimely.AutoSize = True
        Me.lblFileNameTimely.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFileNameTimely.ForeColor = System.Drawing.Color.White
        Me.lblFileNameTimely.Location = New System.Drawing.Point(11, 14)
        Me.lblFileNameTimely.Name = "lblFileNameTimely"
        Me.lblFileNameTimely.Size = New System.Drawing.Size(287, 13)
        Me.lblFileNameTimely.TabIndex = 4
        Me.lblFileNameTimely.Text = "[フォルダー選択後ファイル名を表示します]"
        Me.lblFileNameTimely.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTimely
        '
        Me.pnlTimely.BackColor = System.Drawing.Color.Gray
        Me.pnlTimely.Controls.Add(Me.lblPathNameTimely)
        Me.pnlTimely.Controls.Add(Me.cmdSelectPathTimely)
        Me.pnlTimely.Controls.Add(Me.lblMach)
        Me.pnlTimely.Controls.Add(Me.lblFileNameTimely)
        Me.pnlTimely.Controls.Add(Me.Label2)
        Me.pnlTimely.Controls.Add(Me.lblSpeedTimely)
        Me.pnlTimely.Controls.Add(Me.hsbSpeedTimely)
        Me.pnlTimely.Controls.Add(Me.cmdLastTimely)
        Me.pnlTimely.Controls.Add(Me.cmdFastForwardTimely)
        Me.pnlTimely.Controls.Add(Me.cmdForwardTimely)
        Me.pnlTimely.Controls.Add(Me.cmdStopTimely)
        Me.pnlTimely.Controls.Add(Me.cmdRewindTimely)
        Me.pnlTimely.Controls.Add(Me.cmdFirstRewindTimely)
        Me.pnlTimely.Controls.Add(Me.cmdFirstTimely)
        Me.pnlTimely.Controls.Add(Me.hsbTimerTimely)
        Me.pnlTimely.Location = New System.Drawing.Point(12, 2)
        Me.pnlTimely.Name = "pnlTimely"
        Me.pnlTimely.Size = New System.Drawing.Size(336, 223)
        Me.pnlTimely.TabIndex = 5
        Me.pnlTimely.Visible = False
        '
        'lblPathNameTimely
        '
        Me.lblPathNameTimely.AutoSize = True
        Me.lblPathNameTimely.ForeColor = System.Drawing.Color.White
        Me.lblPathNameTimely.Location = New System.Drawing.Point(41, 196)
        Me.lblPathNameTimely.Name = "lblPathNameTimely"
        Me.lblPathNameTimely.Size = New System.Drawing.Size(38, 12)
        Me.lblPathNameTimely.TabIndex = 17
        Me.lblPathNameTimely.Text = "Label1"
        '
        'cmdSelectPathTimely
        '
        Me.cmdSelectPathTimely.AutoSize = True
        Me.cmdSelectPathTimely.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSelectPathTimely.Location = New System.Drawing.Point(14, 191)
        Me.cmdSelectPathTimely.Name = "cmdSelectPathTimely"
        Me.cmdSelectPathTimely.Size = New System.Drawing.Size(21, 22)
        Me.cmdSelectPathTimely.TabIndex = 16
        Me.cmdSelectPathTimely.Text = "..."
        Me.cmdSelectPathTimely.UseVisualStyleBackColor = True
        '
        'lblMach
        '
        Me.lblMach.AutoSize = True
        Me.lblMach.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMach.ForeColor = System.Drawing.Color.Yellow
        Me.lblMach.Location = New System.Drawing.Point(306, 14)
        Me.lblMach.Name = "lblMach"
        Me.lblMach.Size = New System.Drawing.Size(21, 13)
        Me.lblMach.TabIndex = 15
        Me.lblMach.Text = "●"
        Me.lblMach.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 11)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "直接指定"
        '
        'lblSpeedTimely
        '
        Me.lblSpeedTimely.AutoSize = True
        Me.lblSpeedTimely.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedTimely.ForeColor = System.Drawing.Color.White
        Me.lblSpeedTimely.Location = New System.Drawing.Point(12, 39)
        Me.lblSpeedTimely.Name = "lblSpeedTimely"
        Me.lblSpeedTimely.Size = New System.Drawing.Size(53, 11)
        Me.lblSpeedTimely.TabIndex = 13
        Me.lblSpeedTimely.Text = "スピード"
        '
        'hsbSpeedTimely
        '
        Me.hsbSpeedTimely.LargeChange = 1
        Me.hsbSpeedTimely.Location = New System.Drawing.Point(14, 50)
        Me.hsbSpeedTimely.Maximum = 10
        Me.hsbSpeedTimely.Minimum = 2
        Me.hsbSpeedTimely.Name = "hsbSpeedTimely"
        Me.hsbSpeedTimely.Size = New System.Drawing.Size(308, 24)
        Me.hsbSpeedTimely.TabIndex = 12
        Me.hsbSpeedTimely.Value = 2
        '
        'cmdLastTimely
        '
        Me.cmdLastTimely.Location = New System.Drawing.Point(278, 92)
        Me.cmdLastTimely.Name = "cmdLastTimely"
        Me.cmdLastTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdLastTimely.TabIndex = 11
        Me.cmdLastTimely.Text = ">|"
        Me.cmdLastTimely.UseVisualStyleBackColor = True
        '
        'cmdFastForwardTimely
        '
        Me.cmdFastForwardTimely.Location = New System.Drawing.Point(234, 92)
        Me.cmdFastForwardTimely.Name = "cmdFastForwardTimely"
        Me.cmdFastForwardTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdFastForwardTimely.TabIndex = 10
        Me.cmdFastForwardTimely.Text = "2 >"
        Me.cmdFastForwardTimely.UseVisualStyleBackColor = True
        '
        'cmdForwardTimely
        '
        Me.cmdForwardTimely.Location = New System.Drawing.Point(190, 92)
        Me.cmdForwardTimely.Name = "cmdForwardTimely"
        Me.cmdForwardTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdForwardTimely.TabIndex = 9
        Me.cmdForwardTimely.Text = ">"
        Me.cmdForwardTimely.UseVisualStyleBackColor = True
        '
        'cmdStopTimely
        '
        Me.cmdStopTimely.Location = New System.Drawing.Point(146, 92)
        Me.cmdStopTimely.Name = "cmdStopTimely"
        Me.cmdStopTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdStopTimely.TabIndex = 8
        Me.cmdStopTimely.Text = "■"
        Me.cmdStopTimely.UseVisualStyleBackColor = True
        '
        'cmdRewindTimely
        '
        Me.cmdRewindTimely.Location = New System.Drawing.Point(102, 92)
        Me.cmdRewindTimely.Name = "cmdRewindTimely"
        Me.cmdRewindTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdRewindTimely.TabIndex = 7
        Me.cmdRewindTimely.Text = "<"
        Me.cmdRewindTimely.UseVisualStyleBackColor = True
        '
        'cmdFirstRewindTimely
        '
        Me.cmdFirstRewindTimely.Location = New System.Drawing.Point(58, 92)
        Me.cmdFirstRewindTimely.Name = "cmdFirstRewindTimely"
        Me.cmdFirstRewindTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdFirstRewindTimely.TabIndex = 6
        Me.cmdFirstRewindTimely.Text = "< 2"
        Me.cmdFirstRewindTimely.UseVisualStyleBackColor = True
        '
        'cmdFirstTimely
        '
        Me.cmdFirstTimely.Location = New System.Drawing.Point(14, 92)
        Me.cmdFirstTimely.Name = "cmdFirstTimely"
        Me.cmdFirstTimely.Size = New System.Drawing.Size(44, 42)
        Me.cmdFirstTimely.TabIndex = 5
        Me.cmdFirstTimely.Text = "|<"
        Me.cmdFirstTimely.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.Gray
        Me.pnlEdit.Controls.Add(Me.cmdPaint)
        Me.pnlEdit.Location = New System.Drawing.Point(728, 352)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(67, 67)
        Me.pnlEdit.TabIndex = 7
        Me.pnlEdit.Visible = False
        '
        'cmdPaint
        '
        Me.cmdPaint.Location = New System.Drawing.Point(12, 12)
        Me.cmdPaint.Name = "cmdPaint"
        Me.cmdPaint.Size = New System.Drawing.Size(44, 42)
        Me.cmdPaint.TabIndex = 9
        Me.cmdPaint.Text = "編集"
        Me.cmdPaint.UseVisualStyleBackColor = True
        '
        'cmdMenuOpen
        '
        Me.cmdMenuOpen.Location = New System.Drawing.Point(656, 325)
        Me.cmdMenuOpen.Name = "cmdMenuOpen"
        Me.cmdMenuOpen.Size = New System.Drawing.Size(44, 42)
        Me.cmdMenuOpen.TabIndex = 10
        Me.cmdMenuOpen.Text = "ﾒﾆｭｰ"
        Me.cmdMenuOpen.UseVisualStyleBackColor = True
        '
        'pnlMenu
        '
        Me.pnlMenu.BackColor = System.Drawing.Color.Gray
        Me.pnlMenu.Controls.Add(Me.cmdQuit)
        Me.pnlMenu.Controls.Add(Me.cmdFullScreen)
        Me.pnlMenu.Controls.Add(Me.cmdHelp)
        Me.pnlMenu.Controls.Add(Me.cmdEdit)
        Me.pnlMenu.Controls.Add(Me.cmdTurn)
        Me.pnlMenu.Controls.Add(Me.cmdTimely)
        Me.pnlMenu.Controls.Add(Me.cmdMenuClose)
        Me.pnlMenu.Location = New System.Drawing.Point(728, 2)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(67, 344)
        Me.pnlMenu.TabIndex = 11
        Me.pnlMenu.Visible = False
        '
        'cmdQuit
        '
        Me.cmdQuit.Location = New System.Drawing.Point(12, 293)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.Size = New System.Drawing.Size(44, 41)
        Me.cmdQuit.TabIndex = 23
        Me.cmdQuit.Text = "終了"
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'cmdFullScreen
        '
        Me.cmdFullScreen.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdFullScreen.Location = New System.Drawing.Point(12, 152)
        Me.cmdFullScreen.Name = "cmdFullScreen"
        Me.cmdFullScreen.Size = New System.Drawing.Size(44, 41)
        Me.cmdFullScreen.TabIndex = 22
        Me.cmdFullScreen.Text = "全面"
        Me.cmdFullScreen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFullScreen.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdHelp.Location = New System.Drawing.Point(12, 246)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(44, 41)
        Me.cmdHelp.TabIndex = 21
        Me.cmdHelp.Text = "ﾍﾙﾌﾟ"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdEdit.Location = New System.Drawing.Point(12, 199)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(44, 41)
        Me.cmdEdit.TabIndex = 20
        Me.cmdEdit.Text = "編集"
        Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdTurn
        '
        Me.cmdTurn.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdTurn.Location = New System.Drawing.Point(12, 105)
        Me.cmdTurn.Name = "cmdTurn"
        Me.cmdTurn.Size = New System.Drawing.Size(44, 41)
        Me.cmdTurn.TabIndex = 19
        Me.cmdTurn.Text = "順次"
        Me.cmdTurn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdTurn.UseVisualStyleBackColor = True
        '
        'cmdTimely
        '
        Me.cmdTimely.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdTimely.Location = New System.Drawing.Point(12, 58)
        Me.cmdTimely.Name = "cmdTimely"
        Me.cmdTimely.Size = New System.Drawing.Size(44, 41)
        Me.cmdTimely.TabIndex = 18
        Me.cmdTimely.Text = "時間"
        Me.cmdTimely.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdTimely.UseVisualStyleBackColor = True
        '
        'cmdMenuClose
        '
        Me.cmdMenuClose.BackColor = System.Drawing.Color.Silver
        Me.cmdMenuClose.Location = New System.Drawing.Point(12, 10)
        Me.cmdMenuClose.Name = "cmdMenuClose"
        Me.cmdMenuClose.Size = New System.Drawing.Size(44, 42)
        Me.cmdMenuClose.TabIndex = 11
        Me.cmdMenuClose.Text = "閉じる"
        Me.cmdMenuClose.UseVisualStyleBackColor = False
        '
        'pnlTurn
        '
        Me.pnlTurn.BackColor = System.Drawing.Color.Gray
        Me.pnlTurn.Controls.Add(Me.optFileType5)
        Me.pnlTurn.Controls.Add(Me.Label3)
        Me.pnlTurn.Controls.Add(Me.optFileType4)
        Me.pnlTurn.Controls.Add(Me.optFileType3)
        Me.pnlTurn.Controls.Add(Me.optFileType2)
        Me.pnlTurn.Controls.Add(Me.optFileType1)
        Me.pnlTurn.Controls.Add(Me.Label1)
        Me.pnlTurn.Controls.Add(Me.hsbPlaceSelector)
        Me.pnlTurn.Controls.Add(Me.lblPathNameTurn)
        Me.pnlTurn.Controls.Add(Me.cmdSelectPathTurn)
        Me.pnlTurn.Controls.Add(Me.lblFileNameTurn)
        Me.pnlTurn.Controls.Add(Me.lblSpeedTurn)
        Me.pnlTurn.Controls.Add(Me.hsbSpeedTurn)
        Me.pnlTurn.Controls.Add(Me.cmdLastTurn)
        Me.pnlTurn.Controls.Add(Me.cmdFastForwardTurn)
        Me.pnlTurn.Controls.Add(Me.cmdForwardTurn)
        Me.pnlTurn.Controls.Add(Me.cmdStopTurn)
        Me.pnlTurn.Controls.Add(Me.cmdRewindTurn)
        Me.pnlTurn.Controls.Add(Me.cmdFirstRewindTurn)
        Me.pnlTurn.Controls.Add(Me.cmdFirstTurn)
        Me.pnlTurn.Location = New System.Drawing.Point(364, 2)
        Me.pnlTurn.Name = "pnlTurn"
        Me.pnlTurn.Size = New System.Drawing.Size(336, 277)
        Me.pnlTurn.TabIndex = 12
        Me.pnlTurn.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 11)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "直接指定"
        '
        'hsbPlaceSelector
        '
        Me.hsbPlaceSelector.LargeChange = 2
        Me.hsbPlaceSelector.Location = New System.Drawing.Point(14, 152)
        Me.hsbPlaceSelector.Maximum = 10
        Me.hsbPlaceSelector.Name = "hsbPlaceSelector"
        Me.hsbPlaceSelector.Size = New System.Drawing.Size(308, 24)
        Me.hsbPlaceSelector.TabIndex = 20
        '
        'lblPathNameTurn
        '
        Me.lblPathNameTurn.AutoSize = True
        Me.lblPathNameTurn.ForeColor = System.Drawing.Color.White
        Me.lblPathNameTurn.Location = New System.Drawing.Point(41, 196)
        Me.lblPathNameTurn.Name = "lblPathNameTurn"
        Me.lblPathNameTurn.Size = New System.Drawing.Size(38, 12)
        Me.lblPathNameTurn.TabIndex = 19
        Me.lblPathNameTurn.Text = "Label1"
        '
        'cmdSelectPathTurn
        '
        Me.cmdSelectPathTurn.AutoSize = True
        Me.cmdSelectPathTurn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSelectPathTurn.Location = New System.Drawing.Point(14, 191)
        Me.cmdSelectPathTurn.Name = "cmdSelectPathTurn"
        Me.cmdSelectPathTurn.Size = New System.Drawing.Size(21, 22)
        Me.cmdSelectPathTurn.TabIndex = 18
        Me.cmdSelectPathTurn.Text = "..."
        Me.cmdSelectPathTurn.UseVisualStyleBackColor = True
        '
        'lblFileNameTurn
        '
        Me.lblFileNameTurn.AutoSize = True
        Me.lblFileNameTurn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFileNameTurn.ForeColor = System.Drawing.Color.White
        Me.lblFileNameTurn.Location = New System.Drawing.Point(11, 14)
        Me.lblFileNameTurn.Name = "lblFileNameTurn"
        Me.lblFileNameTurn.Size = New System.Drawing.Size(287, 13)
        Me.lblFileNameTurn.TabIndex = 4
        Me.lblFileNameTurn.Text = "[フォルダー選択後ファイル名を表示します]"
        Me.lblFileNameTurn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpeedTurn
        '
        Me.lblSpeedTurn.AutoSize = True
        Me.lblSpeedTurn.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedTurn.ForeColor = System.Drawing.Color.White
        Me.lblSpeedTurn.Location = New System.Drawing.Point(12, 39)
        Me.lblSpeedTurn.Name = "lblSpeedTurn"
        Me.lblSpeedTurn.Size = New System.Drawing.Size(53, 11)
        Me.lblSpeedTurn.TabIndex = 13
        Me.lblSpeedTurn.Text = "スピード"
        '
        'hsbSpeedTurn
        '
        Me.hsbSpeedTurn.LargeChange = 1
        Me.hsbSpeedTurn.Location = New System.Drawing.Point(14, 50)
        Me.hsbSpeedTurn.Maximum = 10
        Me.hsbSpeedTurn.Minimum = 2
        Me.hsbSpeedTurn.Name = "hsbSpeedTurn"
        Me.hsbSpeedTurn.Size = New System.Drawing.Size(308, 24)
        Me.hsbSpeedTurn.TabIndex = 12
        Me.hsbSpeedTurn.Value = 2
        '
        'cmdLastTurn
        '
        Me.cmdLastTurn.Location = New System.Drawing.Point(278, 92)
        Me.cmdLastTurn.Name = "cmdLastTurn"
        Me.cmdLastTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdLastTurn.TabIndex = 11
        Me.cmdLastTurn.Text = ">|"
        Me.cmdLastTurn.UseVisualStyleBackColor = True
        '
        'cmdFastForwardTurn
        '
        Me.cmdFastForwardTurn.Location = New System.Drawing.Point(234, 92)
        Me.cmdFastForwardTurn.Name = "cmdFastForwardTurn"
        Me.cmdFastForwardTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdFastForwardTurn.TabIndex = 10
        Me.cmdFastForwardTurn.Text = "2 >"
        Me.cmdFastForwardTurn.UseVisualStyleBackColor = True
        '
        'cmdForwardTurn
        '
        Me.cmdForwardTurn.Location = New System.Drawing.Point(190, 92)
        Me.cmdForwardTurn.Name = "cmdForwardTurn"
        Me.cmdForwardTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdForwardTurn.TabIndex = 9
        Me.cmdForwardTurn.Text = ">"
        Me.cmdForwardTurn.UseVisualStyleBackColor = True
        '
        'cmdStopTurn
        '
        Me.cmdStopTurn.Location = New System.Drawing.Point(146, 92)
        Me.cmdStopTurn.Name = "cmdStopTurn"
        Me.cmdStopTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdStopTurn.TabIndex = 8
        Me.cmdStopTurn.Text = "■"
        Me.cmdStopTurn.UseVisualStyleBackColor = True
        '
        'cmdRewindTurn
        '
        Me.cmdRewindTurn.Location = New System.Drawing.Point(102, 92)
        Me.cmdRewindTurn.Name = "cmdRewindTurn"
        Me.cmdRewindTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdRewindTurn.TabIndex = 7
        Me.cmdRewindTurn.Text = "<"
        Me.cmdRewindTurn.UseVisualStyleBackColor = True
        '
        'cmdFirstRewindTurn
        '
        Me.cmdFirstRewindTurn.Location = New System.Drawing.Point(58, 92)
        Me.cmdFirstRewindTurn.Name = "cmdFirstRewindTurn"
        Me.cmdFirstRewindTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdFirstRewindTurn.TabIndex = 6
        Me.cmdFirstRewindTurn.Text = "< 2"
        Me.cmdFirstRewindTurn.UseVisualStyleBackColor = True
        '
        'cmdFirstTurn
        '
        Me.cmdFirstTurn.Location = New System.Drawing.Point(14, 92)
        Me.cmdFirstTurn.Name = "cmdFirstTurn"
        Me.cmdFirstTurn.Size = New System.Drawing.Size(44, 42)
        Me.cmdFirstTurn.TabIndex = 5
        Me.cmdFirstTurn.Text = "|<"
        Me.cmdFirstTurn.UseVisualStyleBackColor = True
        '
        'pnlHelp
        '
        Me.pnlHelp.BackColor = System.Drawing.Color.Gray
        Me.pnlHelp.Controls.Add(Me.lnkRegistry)
        Me.pnlHelp.Controls.Add(Me.lnkAbout)
        Me.pnlHelp.Controls.Add(Me.lnkDemand)
        Me.pnlHelp.Controls.Add(Me.lnkContents)
        Me.pnlHelp.Location = New System.Drawing.Point(186, 312)
        Me.pnlHelp.Name = "pnlHelp"
        Me.pnlHelp.Size = New System.Drawing.Size(104, 106)
        Me.pnlHelp.TabIndex = 13
        Me.pnlHelp.Visible = False
        '
        'lnkRegistry
        '
        Me.lnkRegistry.AutoSize = True
        Me.lnkRegistry.Location = New System.Drawing.Point(12, 81)
        Me.lnkRegistry.Name = "lnkRegistry"
        Me.lnkRegistry.Size = New System.Drawing.Size(69, 12)
        Me.lnkRegistry.TabIndex = 7
        Me.lnkRegistry.TabStop = True
        Me.lnkRegistry.Text = "ユーザー登録"
        '
        'lnkAbout
        '
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(12, 58)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(74, 12)
        Me.lnkAbout.TabIndex = 6
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "バージョン情報"
        '
        'lnkDemand
        '
        Me.lnkDemand.AutoSize = True
        Me.lnkDemand.Location = New System.Drawing.Point(12, 35)
        Me.lnkDemand.Name = "lnkDemand"
        Me.lnkDemand.Size = New System.Drawing.Size(77, 12)
        Me.lnkDemand.TabIndex = 5
        Me.lnkDemand.TabStop = True
        Me.lnkDemand.Text = "ご意見・ご要望"
        '
        'lnkContents
        '
        Me.lnkContents.AutoSize = True
        Me.lnkContents.Location = New System.Drawing.Point(12, 13)
        Me.lnkContents.Name = "lnkContents"
        Me.lnkContents.Size = New System.Drawing.Size(29, 12)
        Me.lnkContents.TabIndex = 4
        Me.lnkContents.TabStop = True
        Me.lnkContents.Text = "目次"
        '
        'optFileType1
        '
        Me.optFileType1.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFileType1.Location = New System.Drawing.Point(102, 222)
        Me.optFileType1.Name = "optFileType1"
        Me.optFileType1.Size = New System.Drawing.Size(44, 41)
        Me.optFileType1.TabIndex = 22
        Me.optFileType1.Text = "jpg"
        Me.optFileType1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFileType1.UseVisualStyleBackColor = True
        '
        'optFileType2
        '
        Me.optFileType2.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFileType2.Checked = True
        Me.optFileType2.Location = New System.Drawing.Point(146, 222)
        Me.optFileType2.Name = "optFileType2"
        Me.optFileType2.Size = New System.Drawing.Size(44, 41)
        Me.optFileType2.TabIndex = 23
        Me.optFileType2.TabStop = True
        Me.optFileType2.Text = "png"
        Me.optFileType2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFileType2.UseVisualStyleBackColor = True
        '
        'optFileType3
        '
        Me.optFileType3.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFileType3.Location = New System.Drawing.Point(190, 222)
        Me.optFileType3.Name = "optFileType3"
        Me.optFileType3.Size = New System.Drawing.Size(44, 41)
        Me.optFileType3.TabIndex = 24
        Me.optFileType3.Text = "bmp"
        Me.optFileType3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFileType3.UseVisualStyleBackColor = True
        '
        'optFileType4
        '
        Me.optFileType4.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFileType4.Location = New System.Drawing.Point(234, 222)
        Me.optFileType4.Name = "optFileType4"
        Me.optFileType4.Size = New System.Drawing.Size(44, 41)
        Me.optFileType4.TabIndex = 25
        Me.optFileType4.Text = "tif"
        Me.optFileType4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFileType4.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 11)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "ファイル形式"
        '
        'optFileType5
        '
        Me.optFileType5.Appearance = System.Windows.Forms.Appearance.Button
        Me.optFileType5.Location = New System.Drawing.Point(278, 222)
        Me.optFileType5.Name = "optFileType5"
        Me.optFileType5.Size = New System.Drawing.Size(44, 41)
        Me.optFileType5.TabIndex = 27
        Me.optFileType5.Text = "*"
        Me.optFileType5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optFileType5.UseVisualStyleBackColor = True
        '
        'frmPrintScreenViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 430)
        Me.Controls.Add(Me.pnlHelp)
        Me.Controls.Add(Me.pnlTurn)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.cmdMenuOpen)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlTimely)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintScreenViewer"
        Me.Text = "Form1"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimely.ResumeLayout(False)
        Me.pnlTimely.PerformLayout()
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlTurn.ResumeLayout(False)
        Me.pnlTurn.PerformLayout()
        Me.pnlHelp.ResumeLayout(False)
        Me.pnlHelp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents hsbTimerTimely As System.Windows.Forms.HScrollBar
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFileNameTimely As System.Windows.Forms.Label
    Friend WithEvents pnlTimely As System.Windows.Forms.Panel
    Friend WithEvents hsbSpeedTimely As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdLastTimely As System.Windows.Forms.Button
    Friend WithEvents cmdFastForwardTimely As System.Windows.Forms.Button
    Friend WithEvents cmdForwardTimely As System.Windows.Forms.Button
    Friend WithEvents cmdStopTimely As System.Windows.Forms.Button
    Friend WithEvents cmdRewindTimely As System.Windows.Forms.Button
    Friend WithEvents cmdFirstRewindTimely As System.Windows.Forms.Button
    Friend WithEvents cmdFirstTimely As System.Windows.Forms.Button
    Friend WithEvents lblMach As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSpeedTimely As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents cmdPaint As System.Windows.Forms.Button
    Friend WithEvents cmdMenuOpen As System.Windows.Forms.Button
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents cmdMenuClose As System.Windows.Forms.Button
    Friend WithEvents cmdTimely As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEdit As System.Windows.Forms.CheckBox
    Friend WithEvents cmdTurn As System.Windows.Forms.CheckBox
    Friend WithEvents pnlTurn As System.Windows.Forms.Panel
    Friend WithEvents lblFileNameTurn As System.Windows.Forms.Label
    Friend WithEvents lblSpeedTurn As System.Windows.Forms.Label
    Friend WithEvents hsbSpeedTurn As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdLastTurn As System.Windows.Forms.Button
    Friend WithEvents cmdFastForwardTurn As System.Windows.Forms.Button
    Friend WithEvents cmdForwardTurn As System.Windows.Forms.Button
    Friend WithEvents cmdStopTurn As System.Windows.Forms.Button
    Friend WithEvents cmdRewindTurn As System.Windows.Forms.Button
    Friend WithEvents cmdFirstRewindTurn As System.Windows.Forms.Button
    Friend WithEvents cmdFirstTurn As System.Windows.Forms.Button
    Friend WithEvents lblPathNameTimely As System.Windows.Forms.Label
    Friend WithEvents cmdSelectPathTimely As System.Windows.Forms.Button
    Friend WithEvents lblPathNameTurn As System.Windows.Forms.Label
    Friend WithEvents cmdSelectPathTurn As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents hsbPlaceSelector As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdFullScreen As System.Windows.Forms.CheckBox
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents pnlHelp As System.Windows.Forms.Panel
    Friend WithEvents lnkRegistry As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDemand As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkContents As System.Windows.Forms.LinkLabel
    Friend WithEvents optFileType5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optFileType4 As System.Windows.Forms.RadioButton
    Friend WithEvents optFileType3 As System.Windows.Forms.RadioButton
    Friend WithEvents optFileType2 As System.Windows.Forms.RadioButton
    Friend WithEvents optFileType1 As System.Windows.Forms.RadioButton

End Class
