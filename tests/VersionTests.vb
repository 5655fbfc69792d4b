Imports ZenvaVex

Public Class VersionTests
    Inherits FormTest

    ''' <summary>
    ''' Shows the version dialog against this URI and returns its title, versions and text while it
    ''' stays up (then its button closes it), or Nothing when it closed by itself.
    ''' </summary>
    Private Function Shown(ByVal strUri As String, ByVal strVersion As String) As String
        ' strShown stays Nothing unless the timer's handler ran, which happens only while the
        ' dialog is up as a modal window; a dialog closed in Load never becomes one.
        Dim strShown As String = Nothing
        Dim dialog As New frmNewVersionInfo With {.PNM = "Viewer", .URI = strUri, .UID = "versionuser", .PWD = "test-password",
                                                  .FNM = "ZenvaVex.txt", .VER = strVersion, .ICO = SystemIcons.Application}
        Using OnDialogs(Sub(form)
                            strShown = dialog.Text & "|" & dialog.lblVersion.Text & "|" & dialog.txtInfo.Text
                            Click(form, "閉じる")
                        End Sub)
            ' ShowDialog runs its own message loop on this thread, which is what lets the timer
            ' tick and answer the dialog.
            dialog.ShowDialog()
        End Using
        Return strShown
    End Function

    <Fact>
    Public Sub ANewerVersionIsShownAnEqualOneOrNoServerClosesTheDialog()
        Dim strRoot As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(strRoot, "Version"))
        ' The first line holds the version Load parses, and everything after the first line break
        ' becomes the info text.
        IO.File.WriteAllText(IO.Path.Combine(strRoot, "Version", "ZenvaVex.txt"), "1.2.0.0" & vbCrLf & "news")
        ' Port 0 lets the system choose a free port; stopping the listener hands that port to the
        ' server.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim intPort As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim strUri As String = "ftp://localhost:" & intPort & "/Version"

        ' The server's user and password match the dialog's UID and PWD, and its root holds the
        ' Version folder the URI names.
        Using server As Process = Process.Start("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & intPort & " -d " & strRoot & " -u versionuser -P test-password")
            Try
                ' Asking the dialog before the server listens would take the download failure
                ' path.
                WaitUntil(Function() Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners().Any(Function(ep) ep.Port = intPort))

                Assert.Equal("Viewer|現在のバージョン：1.0.0.0" & vbCrLf & "新しいバージョン：1.2.0.0|news", Shown(strUri, "1.0.0.0"))
                ' An equal version is not newer, so Load closes the dialog.
                Assert.Null(Shown(strUri, "1.2.0.0"))
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
        End Using
        ' With the server gone the download returns an empty string; that first line does not
        ' parse as a version, so the dialog closes the same way.
        Assert.Null(Shown(strUri, "1.0.0.0"))
    End Sub
End Class
