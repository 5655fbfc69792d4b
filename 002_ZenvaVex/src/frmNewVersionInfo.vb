''' <summary>
''' Version check shown from the viewer's start. On Load it downloads URI/FNM over FTP; the file's
''' first line is the newest version and the rest is shown beneath it. When that version is not
''' newer than VER, or the download fails, the dialog closes at once.
''' </summary>
Public Class frmNewVersionInfo

    'プログラム名（タイトル）
    Public Property PNM As String
    'バージョン情報の場所（ftp://host/folder）
    Public Property URI As String
    Public Property UID As String
    Public Property PWD As String
    'バージョン情報ファイル名
    Public Property FNM As String
    '現在のバージョン
    Public Property VER As String
    Public Property ICO As System.Drawing.Icon

    Private Sub frmNewVersionInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '１行目が最新バージョン、以降が説明
        Dim strLines() As String = Split(mfnc_strDownload().Replace(vbCrLf, vbLf), vbLf, 2)
        Dim verNew As System.Version = Nothing
        If Not System.Version.TryParse(strLines(0).Trim(), verNew) OrElse verNew <= New System.Version(VER) Then
            Me.Close()
            Exit Sub
        End If
        Me.Text = PNM
        Me.Icon = ICO
        Me.lblVersion.Text = "現在のバージョン：" & VER & vbCrLf & "新しいバージョン：" & verNew.ToString()
        If strLines.Length > 1 Then
            Me.txtInfo.Text = strLines(1).Replace(vbLf, vbCrLf)
        End If
    End Sub

    '=========================================
    'ＦＴＰでバージョン情報ファイルを取得（失敗時は空文字）
    '=========================================
    Private Function mfnc_strDownload() As String
        Try
            Dim request As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(URI & "/" & FNM), System.Net.FtpWebRequest)
            request.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            request.Credentials = New System.Net.NetworkCredential(UID, PWD)
            Using response As System.Net.WebResponse = request.GetResponse()
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    Return reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
