Imports ZenvaVex

Public Class WindowTests
    Inherits FormTest

    <Fact>
    Public Sub TheMenuOpensAndCloses()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdMenuOpen.PerformClick()
        Assert.True(frm.pnlMenu.Visible)
        frm.cmdMenuClose.PerformClick()
        Assert.False(frm.pnlMenu.Visible)
    End Sub

    ''' <summary>
    ''' Mono reads the window state back from the window manager, so the window's bounds stand for it.
    ''' </summary>
    <Fact>
    Public Sub FullScreenFillsTheScreenWithNoBorderAndComesBack()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        Dim normal As Rectangle = frm.Bounds
        ' Full screen must drop the border and fill the bounds of the screen the form is on;
        ' unchecking must restore the sizable border and the earlier bounds.
        frm.cmdFullScreen.Checked = True
        Assert.Equal(FormBorderStyle.None, frm.FormBorderStyle)
        Assert.Equal(Screen.FromControl(frm).Bounds, frm.Bounds)
        Assert.Equal("通常", frm.cmdFullScreen.Text)
        frm.cmdFullScreen.Checked = False
        Assert.Equal(FormBorderStyle.Sizable, frm.FormBorderStyle)
        Assert.Equal(normal, frm.Bounds)
        Assert.Equal("全面", frm.cmdFullScreen.Text)
    End Sub

    <Fact>
    Public Sub TheHelpPanelShowsCentredAndOpensTheRegistrationDialog()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdHelp.Checked = True
        Assert.True(frm.pnlHelp.Visible)
        ' The expected position rounds with CInt, so an odd difference must round the same way in
        ' the form: 801 minus 300 halved is 250.5, and CInt gives 250.
        Assert.Equal(CInt((frm.ClientSize.Width - frm.pnlHelp.Width) / 2), frm.pnlHelp.Left)
        Assert.Equal(CInt((frm.ClientSize.Height - frm.pnlHelp.Height) / 2), frm.pnlHelp.Top)

        Dim shown As New List(Of String)
        Using Answer(shown, "ｷｬﾝｾﾙ")
            ' OnLinkClicked is raised on the link itself with its first link, as a click would.
            Raise(frm.lnkRegistry, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(frm.lnkRegistry.Links(0)))
        End Using
        ' The registration dialog is a form, not a message box, so Answer keeps its title and is
        ' expected to record exactly one dialog.
        Assert.Equal({"レジスト画面"}, shown)

        frm.cmdHelp.Checked = False
        Assert.False(frm.pnlHelp.Visible)
    End Sub

    <Fact>
    Public Sub TheAboutBoxShowsTheProgramNameAndVersion()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdHelp.Checked = True
        Dim strShown As String = ""
        Using OnDialogs(Sub(dialog)
                            Dim about As frmAbout = CType(dialog, frmAbout)
                            strShown = about.lblProgramName.Text & "|" & about.lblVersion.Text & "|" & about.lnkVersion.Text
                            ' The about box has no msgbox text, so its labels are read directly
                            ' and OK closes it.
                            Click(dialog, "OK")
                        End Sub)
            Raise(frm.lnkAbout, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(frm.lnkAbout.Links(0)))
        End Using
        ' The version label carries the prefix frmAbout adds, and the link text is VersionLink as
        ' given by the viewer.
        Assert.Equal("プリントスクリーンビューワー|バージョン 1.0.0|http://blog.softmaker.example/blog-entry-80.html", strShown)
    End Sub

    <Fact>
    Public Sub APanelDraggedWithTheLeftButtonMovesByTheMousesOffset()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdTimely.Checked = True
        Dim place As Point = frm.pnlTimely.Location
        ' The press at 30,10 and the move to 50,30 with the left button must move the panel by the
        ' mouse's offset, 20 on each axis; the release adds no more.
        Raise(frm.lblFileNameTimely, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 10, 0))
        Raise(frm.lblFileNameTimely, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 50, 30, 0))
        Raise(frm.lblFileNameTimely, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50, 30, 0))
        Assert.Equal(New Point(place.X + 20, place.Y + 20), frm.pnlTimely.Location)
    End Sub

    <Fact>
    Public Sub QuitClosesTheProgram()
        Dim frm As frmPrintScreenViewer = ShowViewer()
        frm.cmdMenuOpen.PerformClick()
        ' Quit sits in the menu panel, which is opened first; it must close and dispose the main
        ' form.
        frm.cmdQuit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub
End Class
