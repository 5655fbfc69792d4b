Imports ZenvaVex

Public Class ViewerModeTests
    Inherits FormTest

    ''' <summary>
    ''' Setting Value alone raises no Scroll event, so OnScroll is raised with the same value to
    ''' reach the form's Scroll handler.
    ''' </summary>
    Private Sub Scroll(ByVal bar As HScrollBar, ByVal intValue As Integer)
        bar.Value = intValue
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, intValue))
    End Sub

    <Fact>
    Public Sub TimelineOpensOnTheFirstFileByTimeAndTheBarLandsByTime()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTimely.Checked = True
        ' The files are written out of name order; the first file shown must still be the one with
        ' the smallest time, which the Dir module's name-sorted listing gives.
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100020.png", "cap_100000.png", "cap_100010.png"))

        Assert.Equal("cap_100000.png", frm.lblFileNameTimely.Text)
        ' For these three names the bar's Maximum must be 21.
        Assert.Equal(21, frm.hsbTimerTimely.Maximum)
        ' The expected names pin how the form maps a position to a file: 15 and then 5 both land
        ' on the middle file, and 20 on the last.
        Scroll(frm.hsbTimerTimely, 15)
        Assert.Equal("cap_100010.png", frm.lblFileNameTimely.Text)
        Scroll(frm.hsbTimerTimely, 20)
        Assert.Equal("cap_100020.png", frm.lblFileNameTimely.Text)
        Scroll(frm.hsbTimerTimely, 5)
        Assert.Equal("cap_100010.png", frm.lblFileNameTimely.Text)
    End Sub

    <Fact>
    Public Sub TimelineFirstAndLastMoveTheFileIndexWithTheBar()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTimely.Checked = True
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100000.png", "cap_100005.png", "cap_100010.png"))

        ' Stop follows Last and First so that no Timer1 tick moves the shown file before it is
        ' checked.
        frm.cmdLastTimely.PerformClick()
        frm.cmdStopTimely.PerformClick()
        Assert.Equal("cap_100010.png", frm.lblFileNameTimely.Text)
        ' A scroll to 3 is expected on the middle file, so Last must have set the form's file
        ' position as well as the label.
        Scroll(frm.hsbTimerTimely, 3)
        Assert.Equal("cap_100005.png", frm.lblFileNameTimely.Text)

        Scroll(frm.hsbTimerTimely, 10)
        frm.cmdFirstTimely.PerformClick()
        frm.cmdStopTimely.PerformClick()
        Assert.Equal("cap_100000.png", frm.lblFileNameTimely.Text)
        ' Likewise after First, from a bar left at 10, a scroll to 7 is expected on the middle
        ' file.
        Scroll(frm.hsbTimerTimely, 7)
        Assert.Equal("cap_100005.png", frm.lblFileNameTimely.Text)
    End Sub

    <Fact>
    Public Sub AFolderWithoutUsableFilesLeavesNoFolderChosen()
        Const strNoSelect As String = "[ フォルダーを選択してください ]"
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTimely.Checked = True
        ' An empty folder must leave the prompt in place of a path.
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder())
        Assert.Equal(strNoSelect, frm.lblPathNameTimely.Text)

        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100000.png", "cap_100005.png", "cap_100010.png"))
        frm.cmdLastTimely.PerformClick()
        ' Choosing a folder while Last has just been clicked, where shot.png has no time in its
        ' name, must also end with no folder chosen.
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100000.png", "shot.png"))
        Assert.Equal(strNoSelect, frm.lblPathNameTimely.Text)
        frm.cmdStopTimely.PerformClick()
        ' Stop, scroll and a one-file folder here must not fail while no folder is chosen, and the
        ' empty folder after them must again leave none.
        Scroll(frm.hsbTimerTimely, 1)
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100000.png"))
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder())
        Assert.Equal(strNoSelect, frm.lblPathNameTimely.Text)

        frm.cmdTimely.Checked = False
        frm.cmdTurn.Checked = True
        SelectFolder(frm, frm.cmdSelectPathTurn, ImageFolder())
        Assert.Equal(strNoSelect, frm.lblPathNameTurn.Text)
        SelectFolder(frm, frm.cmdSelectPathTurn, ImageFolder("a.png", "b.png"))
        frm.cmdForwardTurn.PerformClick()
        SelectFolder(frm, frm.cmdSelectPathTurn, ImageFolder())
        Assert.Equal(strNoSelect, frm.lblPathNameTurn.Text)
        ' A rejected folder must also leave playback stopped.
        Assert.False(frm.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub OneByOnePlaysToTheEndStopsOnTheShownFileAndMovesTheBar()
        ' Three png files, written out of name order, and one jpg; the default file type lists
        ' only the png files, a.png first, at indices 0 to 2.
        Dim strFolder As String = ImageFolder("c.png", "a.png", "b.png", "d.jpg")
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTurn.Checked = True
        SelectFolder(frm, frm.cmdSelectPathTurn, strFolder)
        Assert.Equal("a.png", frm.lblFileNameTurn.Text)
        Assert.Equal(2, frm.hsbPlaceSelector.Maximum)

        frm.hsbSpeedTurn.Value = 10
        frm.cmdFastForwardTurn.PerformClick()
        ' At the fastest speed the playback is expected to stop by itself on the last file;
        ' WaitUntil gives up after twenty seconds.
        WaitUntil(Function() Not frm.Timer1.Enabled)
        Assert.Equal(2, frm.hsbPlaceSelector.Value)
        Assert.Equal("c.png", frm.lblFileNameTurn.Text)
        frm.cmdStopTurn.PerformClick()
        Assert.Equal("c.png", frm.lblFileNameTurn.Text)

        frm.cmdFirstTurn.PerformClick()
        Assert.Equal(0, frm.hsbPlaceSelector.Value)
        Assert.Equal("a.png", frm.lblFileNameTurn.Text)
        frm.cmdLastTurn.PerformClick()
        Assert.Equal(2, frm.hsbPlaceSelector.Value)
        Assert.Equal("c.png", frm.lblFileNameTurn.Text)

        ' The other file type, with the same folder chosen again, lists only d.jpg, so the bar's
        ' range shrinks to the single index 0.
        frm.optFileType1.Checked = True
        SelectFolder(frm, frm.cmdSelectPathTurn, strFolder)
        Assert.Equal("d.jpg", frm.lblFileNameTurn.Text)
        Assert.Equal(0, frm.hsbPlaceSelector.Maximum)
    End Sub

    <Fact>
    Public Sub EditHandsTheShownFilesPathToPaint()
        Dim strFolder As String = ImageFolder("a.png", "b.png")
        Dim strTool As String = ImageFolder()
        Dim strOut As String = IO.Path.Combine(strTool, "handed")
        ' A script named mspaint writes its first argument to the file handed; putting its folder
        ' first on PATH makes it the program the form starts.
        IO.File.WriteAllText(IO.Path.Combine(strTool, "mspaint"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > " & strOut & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(strTool, "mspaint")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", strTool & ":" & Environment.GetEnvironmentVariable("PATH"))

        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTurn.Checked = True
        SelectFolder(frm, frm.cmdSelectPathTurn, strFolder)
        ' Position 1 selects b.png, the second file in name order.
        Scroll(frm.hsbPlaceSelector, 1)
        frm.cmdEdit.Checked = True
        frm.cmdPaint.PerformClick()
        WaitUntil(Function() IO.File.Exists(strOut))

        ' The form joins folder and file name with a backslash, so that exact string is expected
        ' even on a system that uses slashes.
        Assert.Equal(strFolder & "\b.png", IO.File.ReadAllText(strOut))
    End Sub

    <Fact>
    Public Sub ButtonsAndBarsDoNothingWhileNoFolderIsChosen()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdEdit.Checked = True
        ' With no folder chosen, Paint and every playback button in both modes must do nothing and
        ' leave Timer1 off.
        frm.cmdPaint.PerformClick()
        frm.cmdTimely.Checked = True
        For Each cmd As Button In {frm.cmdFirstTimely, frm.cmdFirstRewindTimely, frm.cmdRewindTimely, frm.cmdStopTimely,
                                   frm.cmdForwardTimely, frm.cmdFastForwardTimely, frm.cmdLastTimely}
            cmd.PerformClick()
        Next
        Assert.False(frm.Timer1.Enabled)
        frm.cmdTimely.Checked = False
        frm.cmdTurn.Checked = True
        For Each cmd As Button In {frm.cmdFirstTurn, frm.cmdFirstRewindTurn, frm.cmdRewindTurn, frm.cmdStopTurn,
                                   frm.cmdForwardTurn, frm.cmdFastForwardTurn, frm.cmdLastTurn}
            cmd.PerformClick()
        Next
        Assert.False(frm.Timer1.Enabled)

        ' Below, the two modes are mixed: a folder in one mode, then buttons and scrolls in the
        ' other, with one-file and no-folder states; none of these may start Timer1 or fail,
        ' including the last Paint and scroll.
        SelectFolder(frm, frm.cmdSelectPathTurn, ImageFolder("a.png", "b.png", "c.png"))
        Scroll(frm.hsbPlaceSelector, 1)
        frm.cmdRewindTurn.PerformClick()
        frm.cmdStopTurn.PerformClick()
        frm.cmdTurn.Checked = False
        frm.cmdTimely.Checked = True
        Scroll(frm.hsbTimerTimely, 1)
        SelectFolder(frm, frm.cmdSelectPathTimely, ImageFolder("cap_100000.png"))
        frm.cmdForwardTimely.PerformClick()
        frm.cmdTimely.Checked = False
        frm.cmdTurn.Checked = True
        Assert.False(frm.Timer1.Enabled)
        frm.cmdPaint.PerformClick()
        Scroll(frm.hsbPlaceSelector, 2)
    End Sub
End Class
