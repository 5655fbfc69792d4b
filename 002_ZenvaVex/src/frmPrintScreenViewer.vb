' Shows a folder of images one at a time in a picture box, in one of two modes that share the same
' file list and playback timer. The timeline mode reads only .png files and takes a time of day
' from each name, so its scroll bar counts seconds from the first file and a search maps each
' second to a file. The sequence mode reads files of a chosen type, and its scroll bar value is
' the list index itself. The buttons, the scroll bars and Timer1 all end in msub_viewFile, which
' branches on m_intViewType and treats the placeholder path text as "no folder loaded". The panels
' can be dragged with the mouse, and the form checks trial registration and offers a version check
' when it loads.
Option Explicit On 

Imports System.Runtime.InteropServices
Imports clsRegistrationZenvaVexOriginal.clsRegistrationZenvaVexOriginal

Public Class frmPrintScreenViewer

    Private Const mcst_strProgramName As String = "プリントスクリーンビューワー"
    ''' <summary>
    ''' This text is also the "no folder" flag: every button handler, msub_cngTimely, msub_cngTurn
    ''' and cmdPaint_Click compare the path label with it and do nothing while it is shown.
    ''' </summary>
    Private Const mcst_strNoSelect As String = "[ フォルダーを選択してください ]"

    Private m_datStart As Date
    Private m_datEnd As Date
    ''' <summary>
    ''' File names of the loaded folder, shared by both modes; whichever mode loaded last owns the
    ''' contents.
    ''' </summary>
    Private m_strArray() As String
    ''' <summary>
    ''' Times taken from the timeline names, parallel to m_strArray by index; the sequence mode
    ''' leaves it untouched.
    ''' </summary>
    Private m_datArray() As Date
    ''' <summary>
    ''' Index into m_strArray of the file shown in timeline mode; the sequence mode uses
    ''' hsbPlaceSelector.Value and copies it here only for cmdPaint_Click.
    ''' </summary>
    Private m_intActive As Integer
    ''' <summary>
    ''' Scroll bar value last handled by msub_cngTimely; comparing it with the new value gives the
    ''' scroll direction, and an equal value skips reloading.
    ''' </summary>
    Private m_intBeforeValue As Integer
    Private m_intScrollValue As Integer
    ''' <summary>
    ''' -1 before a mode is chosen, 0 for the timeline mode, 1 for the sequence mode; msub_viewFile,
    ''' cmdPaint_Click and Timer1_Tick branch on it.
    ''' </summary>
    Private m_intViewType As Integer
    ''' <summary>
    ''' Amount added to the active scroll bar on each tick: 1 plays forward, -1 plays backward.
    ''' </summary>
    Private m_intStep As Integer

    Private m_objRegistration As clsRegistrationZenvaVexOriginal
    ''' <summary>
    ''' Direction of sequence playback: True stops the timer at the last index, False stops it at
    ''' index 0.
    ''' </summary>
    Private m_blnUpDown As Boolean
    '========================================='
    '前回時刻からの経過秒数を返す
    '========================================='
    Private Function mfnc_intInterval(ByVal datValue As Date) As Integer
        ' Both dates come from TimeValue and share its fixed date part, so only the time of day
        ' counts: a first file at 09:00:00 and a value of 09:10:30 give 630.
        Return CInt(DateDiff(DateInterval.Second, m_datArray(0), datValue))
    End Function
    '==============================================
    '　ファイル名から時刻を取得する
    '==============================================
    Private Function mfnc_blnGetFileNames() As Boolean
        Dim blnRet As Boolean = False
        Dim datTime As Date = Nothing
        Dim blnErr As Boolean = False
        Dim intIndex As Integer = 0
        Try
            ' Dir with a pattern starts a search, and each later Dir() call with no argument
            ' returns the next match, ending with an empty string; the order is whatever the file
            ' system returns.
            Dim strFileName As String = Dir(Me.lblPathNameTimely.Text & "\*.png")
            Do Until strFileName = ""
                ' Each file grows both arrays by one, so at the end their length equals the count
                ' of files read.
                ReDim Preserve m_strArray(intIndex)
                ReDim Preserve m_datArray(intIndex)

                m_strArray(intIndex) = strFileName
                datTime = mfnc_datInFileName(strFileName)
                ' A name without a time gives Date.MaxValue, which TimeValue never returns, so a
                ' name stamped exactly midnight still counts. One name without a time fails the
                ' whole folder, leaving the arrays filled up to it.
                If datTime = Date.MaxValue Then
                    blnErr = True
                    Exit Do
                End If
                m_datArray(intIndex) = datTime
                intIndex = intIndex + 1
                strFileName = Dir()
            Loop
            ' A folder without a .png file returns False, like a name without a time.
            If blnErr = False And intIndex > 0 Then
                blnRet = True
            End If
        Catch ex As Exception
        End Try
        Return blnRet
    End Function
    '=================================================================================
    '　フォルダーのファイルをすべて取得
    '=================================================================================
    Private Function mfnc_blnGetFileNamesTurn() As Boolean
        Dim blnRet As Boolean = False
        Try
            Dim intIndex As Integer = 0
            Dim strExt As String = ""
            Select Case True
                Case Me.optFileType1.Checked = True
                    strExt = "jpg"
                Case Me.optFileType2.Checked = True
                    strExt = "png"
                Case Me.optFileType3.Checked = True
                    strExt = "bmp"
                Case Me.optFileType4.Checked = True
                    ' The wildcard after "tif" matches both .tif and .tiff.
                    strExt = "tif*"
                Case Me.optFileType5.Checked = True
                    ' Lists every file, images or not; a file that cannot be loaded is skipped
                    ' silently by msub_viewFile.
                    strExt = "*"
            End Select
            ' Only names are collected here; m_datArray keeps whatever the timeline mode last put
            ' in it.
            Dim strFileName As String = Dir(Me.lblPathNameTurn.Text & "\*." & strExt)
            Do Until strFileName = ""
                ReDim Preserve m_strArray(intIndex)
                m_strArray(intIndex) = strFileName
                intIndex = intIndex + 1
                strFileName = Dir()
            Loop
            ' A folder without a matching file returns False.
            If intIndex > 0 Then
                blnRet = True
            End If
        Catch ex As Exception
        End Try
        Return blnRet
    End Function
    '=========================================================================
    '　ファイル名から時刻に変換する
    '=========================================================================
    Private Function mfnc_datInFileName(ByVal strFileName As String) As Date
        Dim ii As Integer
        Dim datTime As Date = Date.MaxValue
        ' Each underscore is tried in turn, and the six characters after it are read as hh, mm and
        ' ss. A later underscore that fits overrides an earlier one: for "cap_2_143005.png" the
        ' first gives "2_:14:30", which is no time, and the second gives "14:30:05". Mid past the
        ' end of the name returns shorter text, so a short tail simply fails IsDate.
        If InStr(strFileName, "_") > 0 Then
            '　ファイル名に数値が含まれているときの処理
            '一文字ずつストリングをひも解く
            For ii = 1 To strFileName.Length
                If Mid(strFileName, ii, 1) = "_" Then
                    If IsDate(Mid(strFileName, ii + 1, 2) & ":" & _
                              Mid(strFileName, ii + 3, 2) & ":" & _
                              Mid(strFileName, ii + 5, 2)) Then
                        datTime = TimeValue(Mid(strFileName, ii + 1, 2) & ":" & _
                                            Mid(strFileName, ii + 3, 2) & ":" & _
                                            Mid(strFileName, ii + 5, 2))
                    End If
                End If
            Next
        End If
        Return datTime
    End Function
    Private Sub frmPrintScreenViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str As String = ""
        Me.Text = mcst_strProgramName
        '=========================================
        '　お試し期間
        '=========================================
        m_objRegistration = New clsRegistrationZenvaVexOriginal("ZenvaVexS0ft", "psv", "TechPara")
        ' Unregistered copies get a trial: within seven days of the first run only an offer to
        ' register appears, and after that declining the offer closes the form.
        If m_objRegistration.Registration = False Then
            Dim dtmFirst As Date
            dtmFirst = CType(m_objRegistration.FirstRunDate, Date)
            ' With today on the 10th, a first run on the 3rd gives 3rd >= 3rd and still counts as
            ' the trial period, while the 2nd does not.
            If dtmFirst >= DateAdd(DateInterval.Day, -7, Today) Then
                str = "ご試用ありがとうございます。"
                If MsgBox(str & vbCrLf & vbCrLf & _
                          "今すぐユーザー登録を行いますか？", MsgBoxStyle.Information + _
                          MsgBoxStyle.YesNo, mcst_strProgramName) = MsgBoxResult.Yes Then
                    m_objRegistration.ShowDialog()
                End If
            Else
                str = "ご試用ありがとうございます。" & vbCrLf & _
                      "試用期間を過ぎてしまいました。" & vbCrLf & _
                      "ぜひ登録をお願いいたします。"
                If MsgBox(str & vbCrLf & vbCrLf & _
                          "今すぐユーザー登録を行いますか？", MsgBoxStyle.Information + _
                          MsgBoxStyle.YesNo, mcst_strProgramName) = MsgBoxResult.Yes Then
                    m_objRegistration.ShowDialog()
                Else
                    str = "プログラムを終了します。"
                    MsgBox(str, MsgBoxStyle.Information, mcst_strProgramName)
                    Me.Close()
                End If
            End If
        End If
        ' Both modes start with no folder, so every button and scroll bar is inert until a folder
        ' loads.
        Me.lblPathNameTimely.Text = mcst_strNoSelect
        Me.lblPathNameTurn.Text = mcst_strNoSelect
        msub_setFormInit()
        Me.pnlTimely.Top = 2
        Me.pnlTimely.Left = 2
        Me.pnlTurn.Top = 2
        Me.pnlTurn.Left = 2
        ' No mode is chosen yet; msub_viewFile matches no case for -1.
        m_intViewType = -1
        '============================
        'バージョンアップ情報取得
        '============================
        msub_CheckVersion()
    End Sub
    Private Sub msub_CheckVersion()
        ' The version dialog gets the program name, the file name built from the assembly name and
        ' the running assembly version, and is shown modally before the form appears.
        Dim VersionInfo As New frmNewVersionInfo
        VersionInfo.PNM = Me.Text
        'ＦＴＰで報告ファイルを作成した場所にアクセスする
        VersionInfo.URI = "ftp://ftp.softmaker.example/Version"
        ' The account for the version server is read from the application settings and not kept in
        ' the code.
        VersionInfo.UID = System.Configuration.ConfigurationManager.AppSettings("VersionUser")
        VersionInfo.PWD = System.Configuration.ConfigurationManager.AppSettings("VersionPassword")
        VersionInfo.FNM = My.Application.Info.AssemblyName & ".txt"
        VersionInfo.VER = My.Application.Info.Version.ToString
        VersionInfo.ICO = Me.Icon
        VersionInfo.ShowDialog()

    End Sub
    ''' <summary>
    ''' Finds the file for the time at m_intScrollValue seconds after the first file, moving
    ''' m_intActive step by step from its current value, so the list must be in ascending time
    ''' order. The index moves only in the scroll's direction: forward moves go to the last file at
    ''' or before the time, backward moves to the first file at or after it, and an exact match
    ''' leaves the index alone. The result is also stored in m_intActive.
    ''' </summary>
    Private Function mfnc_intFileName(ByVal blnStep As Boolean) As Integer
        '現在のスクロールバー値の時間を求める
        Dim datCompare As Date = DateAdd(DateInterval.Second, m_intScrollValue, m_datArray(0))
        Select Case True
            '時間の一致するものがある
            Case datCompare = m_datArray(m_intActive)
            '現在の時間より前にある
            Case datCompare < m_datArray(m_intActive)
                If blnStep = False Then
                    ' With files at 0, 10 and 25 seconds, active 2 and a target of 12: 12 <= 25
                    ' moves to 1, and 12 <= 10 fails. Since 12 > 10, the index steps back up to 2,
                    ' the file at 25 seconds.
                    Do While DateAdd(DateInterval.Second, m_intScrollValue, m_datArray(0)) <= m_datArray(m_intActive)
                        m_intActive = m_intActive - 1
                        If m_intActive < 0 Then
                            Exit Do
                        End If
                    Loop
                    ' Running past the first file clamps to index 0.
                    If m_intActive < 0 Then
                        m_intActive = 0
                    Else
                        If DateAdd(DateInterval.Second, m_intScrollValue, m_datArray(0)) > m_datArray(m_intActive) Then
                            m_intActive = m_intActive + 1
                        End If
                    End If
                End If
            '現在の時間より後ろにある
            Case datCompare > m_datArray(m_intActive)
                If blnStep Then
                    ' With files at 0, 10 and 25 seconds, active 0 and a target of 12: the loop
                    ' moves to 1, then to 2, and stops at 25. Since 12 < 25, the index steps back
                    ' to 1, the file at 10 seconds.
                    Do While DateAdd(DateInterval.Second, m_intScrollValue, m_datArray(0)) >= m_datArray(m_intActive)
                        m_intActive = m_intActive + 1
                        If m_intActive >= m_strArray.Length Then
                            Exit Do
                        End If
                    Loop
                    ' Running past the last file clamps to the last index.
                    If m_intActive >= m_strArray.Length Then
                        m_intActive = m_strArray.Length - 1
                    Else
                        If DateAdd(DateInterval.Second, m_intScrollValue, m_datArray(0)) < m_datArray(m_intActive) Then
                            m_intActive = m_intActive - 1
                        End If
                    End If
                End If

        End Select
        Return m_intActive
    End Function

    ''' <summary>
    ''' Loads strFileName from the current mode's folder into PictureBox1 and shows the name in that
    ''' mode's label; any failure, such as a file that is no image, is swallowed and the previous
    ''' picture stays.
    ''' </summary>
    Private Sub msub_viewFile(ByVal strFileName As String)
        Try
            Dim fis As System.IO.FileStream
            Dim strPath As String = ""

            Select Case m_intViewType
                Case 0
                    strPath = Me.lblPathNameTimely.Text
                    Me.lblFileNameTimely.Text = strFileName
                    ' The file label is set before this check, so a name still shows even while no
                    ' folder is selected.
                    If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
                        Exit Sub
                    End If
                Case 1
                    strPath = Me.lblPathNameTurn.Text
                    Me.lblFileNameTurn.Text = strFileName
                    If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
                        Exit Sub
                    End If
            End Select
            fis = New System.IO.FileStream(strPath & "\" & strFileName, IO.FileMode.Open)
            ' The old image is taken before the swap so that it can be disposed once the new one
            ' is in place.
            Dim imgBefore As System.Drawing.Image = Me.PictureBox1.Image
            Try
                Me.PictureBox1.Image = System.Drawing.Image.FromStream(fis)
            Finally
                ' Closed even when the file is no image.
                fis.Close()
            End Try
            ' The image replaced is released at once.
            If imgBefore IsNot Nothing Then
                imgBefore.Dispose()
            End If
            Me.PictureBox1.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdMenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMenuOpen.Click
        '===============================
        'メニュー表示
        '===============================
        Me.pnlMenu.Visible = True
    End Sub

    Private Sub cmdMenuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMenuClose.Click
        '===============================
        'メニュー非表示
        '===============================
        Me.pnlMenu.Visible = False
    End Sub

    Private Sub frmPrintScreenViewer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        '=========================================
        'フォーム境界が変わった時
        msub_setFormInit()
    End Sub

    ''' <summary>
    ''' Setting Checked to False raises this handler again. It then finds cmdTurn still checked and
    ''' sets False on an already unchecked box, which raises nothing, so the recursion stops. This
    ''' also runs on uncheck, setting m_intViewType to 0 either way. Resetting the other mode's path
    ''' matters because both modes share m_strArray, and the placeholder makes that mode's buttons
    ''' and bar exit early.
    ''' </summary>
    Private Sub cmdTimely_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTimely.CheckedChanged
        ' Setting Checked to False raises this handler again. It then finds cmdTurn still checked
        ' and sets False on an already unchecked box, which raises nothing, so the recursion
        ' stops. This also runs on uncheck, setting m_intViewType to 0 either way. Resetting the
        ' other mode's path matters because both modes share m_strArray, and the placeholder makes
        ' that mode's buttons and bar exit early.
        if Me.cmdTurn.Checked then
            'チェックの解除のみ受け入れる
            Me.cmdTimely.Checked = false
        else
            Me.pnlTimely.Visible = Me.cmdTimely.Checked
            Me.lblPathNameTurn.Text = mcst_strNoSelect
            m_intViewType = 0
        end if
    End Sub
    Private Sub cmdEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.CheckedChanged
        Me.pnlEdit.Visible = Me.cmdEdit.Checked
    End Sub
    ''' <summary>
    ''' Runs on load and on every resize, keeping the menu at the top right, the edit panel at the
    ''' bottom right and the help panel centred.
    ''' </summary>
    Private Sub msub_setFormInit()
        '===========================================
        'フォーム内パネル位置を再設定
        '===========================================
        '　メニューボタン位置
        Me.cmdMenuOpen.Top = 12
        ' With a client width of 800 and a button width of 40, the button sits at Left 748, 12
        ' pixels from the right edge.
        Me.cmdMenuOpen.Left = Me.ClientSize.Width - Me.cmdMenuOpen.Width - 12
        '　メニュー
        Me.pnlMenu.Top = 2
        Me.pnlMenu.Left = Me.ClientSize.Width - Me.pnlMenu.Width - 2
        '　ボタン類
        Me.pnlEdit.Top = Me.ClientSize.Height - Me.pnlEdit.Height - 2
        Me.pnlEdit.Left = Me.ClientSize.Width - Me.pnlEdit.Width - 2
        ' Centring divides with /, which gives a Double, and CInt rounds it back to whole pixels.
        Me.pnlHelp.Top = CInt((Me.ClientSize.Height - Me.pnlHelp.Height) / 2)
        Me.pnlHelp.Left = CInt((Me.ClientSize.Width - Me.pnlHelp.Width) / 2)
    End Sub
    Private Sub cmdTurn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTurn.CheckedChanged
        if Me.cmdTimely.Checked then
            'チェックの解除のみ受け入れる
            Me.cmdTurn.Checked = false
        else
            Me.pnlTurn.Visible = Me.cmdTurn.Checked
            Me.lblPathNameTimely.Text = mcst_strNoSelect
            ' Timeline playback stops with its folder; its ticks would index this mode's list.
            If m_intViewType <> 1 Then Timer1.Enabled = False
            m_intViewType = 1
        end if
    End Sub
    ''' <summary>
    ''' Cancelling the dialog keeps the label, so a folder that was already loaded is read again and
    ''' playback restarts at its first file.
    ''' </summary>
    Private Sub cmdSelectPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectPathTimely.Click
        '=========================================
        'パス選択
        '=========================================
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.lblPathNameTimely.Text = FolderBrowserDialog1.SelectedPath
        End If
        If Me.lblPathNameTimely.Text <> mcst_strNoSelect And mfnc_blnGetFileNames() Then
            '　フォルダー内のファイルすべての場合
            Me.hsbTimerTimely.Maximum = mfnc_intInterval(m_datArray(m_datArray.Length - 1)) + 1

            If Me.hsbTimerTimely.Maximum > 0 Then
                ' For Maximum 631, LargeChange is CInt(63.1) + 1 = 64, about a tenth of the bar.
                Me.hsbTimerTimely.LargeChange = CInt(Me.hsbTimerTimely.Maximum / 10) + 1
            End If
            Me.hsbTimerTimely.Value = 0
            m_intActive = 0

            '先頭ファイル名を取得して、表示
            msub_viewFile(m_strArray(m_intActive))
            ' Synchronised with the bar at 0, so the next scroll of any size counts as a move.
            m_intBeforeValue = 0
        Else
            ' Nothing usable was read: back to the no-folder marker, so the buttons and the bar do
            ' nothing until a folder loads.
            Me.lblPathNameTimely.Text = mcst_strNoSelect
        End If
    End Sub
    Private Sub hsbTimerTimely_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbTimerTimely.Scroll
        msub_cngTimely()
    End Sub
    ''' <summary>
    ''' Called both by user scrolling and by each timer tick, after the bar's Value has already
    ''' changed.
    ''' </summary>
    Private Sub msub_cngTimely()
        '================================
        'スクロール位置が変わった
        '================================
        m_intScrollValue = Me.hsbTimerTimely.Value
        If m_strArray Is Nothing Or Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        If m_strArray.Length = 0 Then
            Exit Sub
        End If
        If m_intBeforeValue <> m_intScrollValue Then
            Dim blnStep As Boolean = False
            If m_intScrollValue > m_intBeforeValue Then
                blnStep = True
            End If
            ' The direction compares the new value with the last handled one, so a single jump of
            ' many seconds is resolved in one call.
            Dim strFileName As String = m_strArray(mfnc_intFileName(blnStep))
            msub_viewFile(strFileName)
            m_intBeforeValue = m_intScrollValue
        End If
    End Sub
    Private Sub hsbSpeedTimely_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbSpeedTimely.Scroll
        Me.cmdFirstRewindTimely.Text = "< " & Me.hsbSpeedTimely.Value
        Me.cmdFastForwardTimely.Text = Me.hsbSpeedTimely.Value & ">"
        ' The speed value v gives 1000 - (v - 1) * 100 ms: 1 gives 1000, 5 gives 600 and 10 gives
        ' 100. This changes the running timer at once, whichever play button started it.
        Me.Timer1.Interval = 1000 - (Me.hsbSpeedTimely.Value - 1) * 100
    End Sub
    Private Sub cmdFirstTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '|<：フォルダー最初のファイルに表示移動
        '=========================================
        Timer1.Enabled = False
        ' Setting Value raises no Scroll event, so m_intActive and m_intBeforeValue are set here.
        Me.hsbTimerTimely.Value = 0
        m_intActive = 0
        m_intBeforeValue = 0
        ' The first file is shown directly, without the time search.
        msub_viewFile(m_strArray(0))
    End Sub

    Private Sub cmdFirstRewindTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstRewindTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '< 2 :指定速度で巻き戻し
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000 - (Me.hsbSpeedTimely.Value - 1) * 100
        m_intStep = -1
    End Sub

    Private Sub cmdRewindTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRewindTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '<  :１倍速で巻き戻し
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000
        m_intStep = -1
    End Sub

    Private Sub cmdStopTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '■ :停止
        '=========================================
        Timer1.Enabled = False
        ' Shows again the file that playback last reached, so the picture matches m_intActive.
        msub_viewFile(m_strArray(m_intActive))
    End Sub

    Private Sub cmdForwardTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForwardTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '>  :１倍速で再生
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000
        m_intStep = 1
    End Sub

    Private Sub cmdFastForwardTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFastForwardTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '> 2 :指定速度で再生
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000 - (Me.hsbSpeedTimely.Value - 1) * 100
        m_intStep = 1
    End Sub

    Private Sub cmdLastTimely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLastTimely.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTimely.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '>| :フォルダー最後のファイルを表示
        '=========================================
        Timer1.Enabled = False
        ' Value is set directly to Maximum, one past the last file's second, which user dragging
        ' may not reach because of LargeChange.
        Me.hsbTimerTimely.Value = Me.hsbTimerTimely.Maximum
        m_intActive = m_strArray.Length - 1
        ' The state is brought into line here because setting Value raises no Scroll event.
        m_intBeforeValue = Me.hsbTimerTimely.Value
        msub_viewFile(m_strArray(m_strArray.Length - 1))
    End Sub
    ''' <summary>
    ''' The labels on the panel forward their mouse events too, so the panel can be dragged from any
    ''' of them.
    ''' </summary>
    Private Sub pnlTimely_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTimely.MouseDown, lblFileNameTimely.MouseDown, lblMach.MouseDown, Label2.MouseDown, lblSpeedTimely.MouseDown, lblPathNameTimely.MouseDown
        msub_MouseDown(Me.pnlTimely, e)
    End Sub
    Private Sub pnlTimely_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTimely.MouseMove, lblFileNameTimely.MouseMove, lblMach.MouseMove, Label2.MouseMove, lblSpeedTimely.MouseMove, lblPathNameTimely.MouseMove
        msub_MouseMove(Me.pnlTimely, e)
    End Sub
    Private Sub pnlTimely_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTimely.MouseUp, lblFileNameTimely.MouseUp, lblMach.MouseUp, Label2.MouseUp, lblSpeedTimely.MouseUp, lblPathNameTimely.MouseUp
        msub_MouseUp(Me.pnlTimely, e)
    End Sub
    Private Sub pnlTurn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTurn.MouseDown, lblSpeedTurn.MouseDown, lblPathNameTurn.MouseDown, lblFileNameTurn.MouseDown
        msub_MouseDown(Me.pnlTurn, e)
    End Sub
    Private Sub pnlTurn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTurn.MouseMove, lblSpeedTurn.MouseMove, lblPathNameTurn.MouseMove, lblFileNameTurn.MouseMove
        msub_MouseMove(Me.pnlTurn, e)
    End Sub
    Private Sub pnlTurn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTurn.MouseUp, lblSpeedTurn.MouseUp, lblPathNameTurn.MouseUp, lblFileNameTurn.MouseUp
        msub_MouseUp(Me.pnlTurn, e)
    End Sub

#Region "順次"
    Private Sub cmdFirstTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '|<：フォルダー最初のファイルに表示移動
        '=========================================
        Timer1.Enabled = False
        ' In this mode the bar value is the file index, so 0 is the first file.
        Me.hsbPlaceSelector.Value = 0
        msub_viewFile(m_strArray(0))
    End Sub
    Private Sub cmdFirstRewindTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirstRewindTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '< 2 : 指定速度で巻き戻し
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000 - (Me.hsbSpeedTurn.Value - 1) * 100
        m_intStep = -1
        ' Backward playback stops when the tick finds the bar at 0.
        m_blnUpDown = False
    End Sub

    Private Sub cmdRewindTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRewindTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '< :１倍速で巻き戻し
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000
        m_intStep = -1
        m_blnUpDown = False
    End Sub

    Private Sub cmdStopTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '■  :停止
        '=========================================
        Timer1.Enabled = False
        ' Shows the file at the bar position, where playback stopped.
        msub_viewFile(m_strArray(Me.hsbPlaceSelector.Value))
    End Sub

    Private Sub cmdForwardTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForwardTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '>  :１倍速で再生
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000
        m_intStep = 1
        ' Forward playback stops when the tick finds the bar at Maximum.
        m_blnUpDown = True
    End Sub

    Private Sub cmdFastForwardTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFastForwardTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '> 2 :指定速度で再生
        '=========================================
        Timer1.Enabled = True
        Timer1.Interval = 1000 - (Me.hsbSpeedTurn.Value - 1) * 100
        m_intStep = 1
        m_blnUpDown = True
    End Sub

    Private Sub cmdLastTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLastTurn.Click
        '=========================================
        '　フォルダー設定がない場合、処理しない
        '=========================================
        If Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        '=========================================
        '>| :フォルダー最後のファイルを表示
        '=========================================
        Timer1.Enabled = False
        ' Maximum is the last index, so the bar and the picture agree.
        Me.hsbPlaceSelector.Value = Me.hsbPlaceSelector.Maximum
        msub_viewFile(m_strArray(m_strArray.Length - 1))
    End Sub
    Private Sub cmdSelectPathTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectPathTurn.Click
        '=========================================
        'パス選択
        '=========================================
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.lblPathNameTurn.Text = FolderBrowserDialog1.SelectedPath
        End If
        If Me.lblPathNameTurn.Text <> mcst_strNoSelect And mfnc_blnGetFileNamesTurn() Then
            '　フォルダー内のファイルすべての場合
            Me.hsbPlaceSelector.Maximum = m_strArray.Length - 1

            If Me.hsbPlaceSelector.Maximum > 0 Then
                ' For Maximum 24, LargeChange is CInt(2.4) + 1 = 3.
                Me.hsbPlaceSelector.LargeChange = CInt(Me.hsbPlaceSelector.Maximum / 10) + 1
            End If
            Me.hsbPlaceSelector.Value = 0
            m_intActive = 0

            '先頭ファイル名を取得して、表示
            msub_viewFile(m_strArray(m_intActive))
        Else
            ' Nothing usable was read: stop and go back to the no-folder marker, so the buttons and
            ' the bar do nothing until a folder loads.
            Timer1.Enabled = False
            Me.lblPathNameTurn.Text = mcst_strNoSelect
        End If
    End Sub

    Private Sub pnlEdit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEdit.MouseDown, cmdPaint.MouseDown
        msub_MouseDown(Me.pnlEdit, e)
    End Sub

    Private Sub pnlEdit_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEdit.MouseMove, cmdPaint.MouseMove
        msub_MouseMove(Me.pnlEdit, e)
    End Sub
    Private Sub pnlEdit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEdit.MouseUp, cmdPaint.MouseUp
        msub_MouseUp(Me.pnlEdit, e)
    End Sub
#End Region

    Private Sub cmdPaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaint.Click
        '=====================================================
        'ビット型エディターで開く
        '=====================================================
        Dim strPath As String = ""
        Select Case m_intViewType
            Case 0
                strPath = Me.lblPathNameTimely.Text
            Case 1
                strPath = Me.lblPathNameTurn.Text
                ' The sequence mode keeps its position only in the scroll bar, so it is copied
                ' into m_intActive for the shared lookup below.
                m_intActive = Me.hsbPlaceSelector.Value
        End Select
        ' With no folder loaded in this mode there is no file to open.
        If m_strArray Is Nothing Or strPath = mcst_strNoSelect Then
            Exit Sub
        End If
        Timer1.Enabled = False
        '起動（MS-Paint）
        System.Diagnostics.Process.Start("mspaint", """" & strPath & "\" & m_strArray(m_intActive) & """")
    End Sub
    Private Sub cmdHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.CheckedChanged
        '========================================
        'ヘルプ表示
        '========================================
        Me.pnlHelp.Visible = Me.cmdHelp.Checked
    End Sub

    ''' <summary>
    ''' Each tick moves the active mode's scroll bar by m_intStep and shows the file there; nothing
    ''' happens while m_intViewType is -1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case m_intViewType
            Case 0
                '=============================================================================
                'リバースフォルダー　ファイル１ずつ表示
                '=============================================================================
                Try
                    ' Stepping past 0 or past Maximum makes the scroll bar throw, and the Catch
                    ' stops the timer, which is how timeline playback ends at either end.
                    Me.hsbTimerTimely.Value += m_intStep
                    msub_cngTimely()
                Catch ex As Exception
                    Timer1.Enabled = False
                End Try
            Case 1
                '=============================================================================
                'ターンファイル表示
                '=============================================================================
                If Me.hsbPlaceSelector.Value = 0 And m_blnUpDown = False Then
                    Timer1.Enabled = False
                    Exit Sub
                End If
                If Me.hsbPlaceSelector.Value = Me.hsbPlaceSelector.Maximum And m_blnUpDown = True Then
                    Timer1.Enabled = False
                    Exit Sub
                End If
                ' Setting Value raises no Scroll event, so the file is shown here instead of
                ' through msub_cngTurn.
                Me.hsbPlaceSelector.Value += m_intStep
                msub_viewFile(m_strArray(Me.hsbPlaceSelector.Value))
        End Select
    End Sub

#Region "ボタン移動"
    ''' <summary>
    ''' Only X and Y are used: the mouse position at press time, in the coordinates of the control
    ''' that was pressed.
    ''' </summary>
    Private StartRect As Rectangle
    Private Sub msub_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '==========================================
        'マウスダウン
        '==========================================
        '左クリック
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        StartRect = New Rectangle
        StartRect.X = e.X
        StartRect.Y = e.Y
    End Sub
    ''' <summary>
    ''' Draws an outline where the dragged panel would land, refreshing the form first so that the
    ''' previous outline is erased.
    ''' </summary>
    Private Sub msub_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '==========================================
        'マウスムーブ
        '==========================================
        Dim objCtrl As Control
        Dim objPen As Pen
        Dim thisRect As Rectangle
        Dim g As Graphics

        '左ボタン
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        '画面更新
        Me.Refresh()

        ' sender is the panel passed in by the handler, while e is relative to the child that
        ' raised the event. The mouse capture keeps that same child receiving the move and up
        ' events, so e.X - StartRect.X is still the true drag distance.
        objCtrl = CType(sender, Control)

        '使われるペンの設定
        objPen = New Pen(Color.Black)

        thisRect = New Rectangle
        ' Pressing at (10, 5) and moving to (60, 25) puts the outline 50 pixels right and 20 down
        ' from the panel.
        thisRect.X = objCtrl.Left + e.X - StartRect.X
        thisRect.Y = objCtrl.Top + e.Y - StartRect.Y
        thisRect.Width = objCtrl.Width
        thisRect.Height = objCtrl.Height

        ' The outline is drawn straight on the form's surface, so it lasts only until the next
        ' repaint.
        g = Me.CreateGraphics()
        '矩形を描く
        g.DrawRectangle(objPen, thisRect)

        'オブジェクトを解放する
        objPen.Dispose()
        g.Dispose()
    End Sub

    Private Sub msub_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '==========================================
        'マウスアップ
        '==========================================
        '左クリック
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        Dim objCtrl As Control
        objCtrl = CType(sender, Control)
        'コントロールを移動する
        objCtrl.Left = objCtrl.Left + e.X - StartRect.X
        objCtrl.Top = objCtrl.Top + e.Y - StartRect.Y

        '画面更新
        Me.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Window bounds before full screen. Under Mono the window state alone neither fills the screen
    ''' without a window manager nor comes back, so the bounds are set as well.
    ''' </summary>
    Private m_rctNormal As Rectangle
    Private Sub cmdFullScreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFullScreen.CheckedChanged
        If Me.cmdFullScreen.Checked = True Then
            ' Saved before the border and the state change, so that unchecking returns to the same
            ' position and size.
            m_rctNormal = Me.Bounds
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Me.Bounds = Screen.FromControl(Me).Bounds
            Me.cmdFullScreen.Text = "通常"
        Else
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Me.Bounds = m_rctNormal
            Me.cmdFullScreen.Text = "全面"
        End If

    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub
    Private Sub lnkDemand_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDemand.LinkClicked
        '　ご意見……フォームメール
        System.Diagnostics.Process.Start("http://blog.softmaker.example/blog-entry-80.html")
    End Sub

    Private Sub lnkContents_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContents.LinkClicked
        '　目次……マニュアルＰＤＦ
        System.Diagnostics.Process.Start("http://help.softmaker.example/help/PrintScreenViewer_1_0/PrintScreenViewer_Manual_1_0.pdf")
    End Sub

    Private Sub lnkAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        '　バージョン情報
        Dim frmAbout As New frmAbout
        frmAbout.Icon = Me.Icon
        frmAbout.ProgramName = mcst_strProgramName
        ' The version shown here is fixed text, while msub_CheckVersion reports the assembly
        ' version.
        frmAbout.Version = "1.0.0"
        frmAbout.VersionLink = "http://blog.softmaker.example/blog-entry-80.html"
        frmAbout.StartPosition = FormStartPosition.CenterParent
        frmAbout.ShowDialog()

    End Sub

    Private Sub lnkRegistry_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegistry.LinkClicked
        'ユーザー登録
        m_objRegistration.ShowDialog()
    End Sub

    Private Sub hsbPlaceSelector_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbPlaceSelector.Scroll
        msub_cngTurn()
    End Sub

    ''' <summary>
    ''' Scrolling shows the file at the bar's index; no search is needed because the value is the
    ''' index.
    ''' </summary>
    Private Sub msub_cngTurn()
        '==============================================================================
        '　ターンファイル表示
        '==============================================================================
        If m_strArray Is Nothing Or Me.lblPathNameTurn.Text = mcst_strNoSelect Then
            Exit Sub
        End If
        If m_strArray.Length = 0 Then
            Exit Sub
        End If
        msub_viewFile(m_strArray(Me.hsbPlaceSelector.Value))
    End Sub

    Private Sub hsbSpeedTurn_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbSpeedTurn.Scroll
        Me.cmdFastForwardTurn.Text = Me.hsbSpeedTurn.Value & " >"
        Me.cmdFirstRewindTurn.Text = "< " & Me.hsbSpeedTurn.Value
        ' Same formula as the timeline speed bar, applied to the one shared timer.
        Me.Timer1.Interval = 1000 - (Me.hsbSpeedTurn.Value - 1) * 100
    End Sub
End Class
