' Stand-in for the Visual Basic runtime's Dir, compiled into the viewer (002_ZenvaVex). Mono's Dir
' lists a folder in directory order; the viewer's timeline assumes the name order that Windows
' gives. This module in the root namespace shadows the runtime's Dir for the viewer's form.
Friend Module FileSystem

    Private m_strNames() As String
    Private m_intNext As Integer

    ''' <summary>
    ''' Starts a listing of the files in PathName's folder that match its pattern (such as *.png),
    ''' in name order with case ignored, and returns the first name.
    ''' </summary>
    Friend Function Dir(ByVal PathName As String) As String
        Dim intSeparator As Integer = PathName.LastIndexOfAny(New Char() {"\"c, "/"c})
        Dim strPattern As String = PathName.Substring(intSeparator + 1)
        Dim lstNames As New List(Of String)
        For Each strFile As String In System.IO.Directory.GetFiles(PathName.Substring(0, intSeparator))
            Dim strName As String = System.IO.Path.GetFileName(strFile)
            If LCase(strName) Like LCase(strPattern) Then
                lstNames.Add(strName)
            End If
        Next
        lstNames.Sort(StringComparer.OrdinalIgnoreCase)
        m_strNames = lstNames.ToArray()
        m_intNext = 0
        Return Dir()
    End Function

    ''' <summary>
    ''' Returns the listing's next name, or "" at its end.
    ''' </summary>
    Friend Function Dir() As String
        If m_strNames Is Nothing OrElse m_intNext >= m_strNames.Length Then
            Return ""
        End If
        m_intNext = m_intNext + 1
        Return m_strNames(m_intNext - 1)
    End Function
End Module
