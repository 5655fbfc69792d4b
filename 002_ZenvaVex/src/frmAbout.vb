''' <summary>
''' About box opened from the help panel: the program name, the version, and VersionLink as a
''' link opened the way the help panel opens its own links.
''' </summary>
Public Class frmAbout

    Public Property ProgramName As String
    Public Property Version As String
    Public Property VersionLink As String

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ProgramName
        Me.lblProgramName.Text = ProgramName
        Me.lblVersion.Text = "バージョン " & Version
        Me.lnkVersion.Text = VersionLink
    End Sub

    Private Sub lnkVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVersion.LinkClicked
        System.Diagnostics.Process.Start(VersionLink)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
