Namespace CustomControl

    ''' <summary>
    ''' Input box of the registration dialog. While it has the focus its back colour is
    ''' clrGotFocus; a typed character that BlackList holds, or that a non-empty WhiteList lacks,
    ''' is refused. Value is the box's text. In the Normal style nothing cuts the text.
    ''' </summary>
    Public Class cctTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum StyleConstants
            Normal
        End Enum

        'フォーカスを得る前の背景色
        Private m_clrBackColor As System.Drawing.Color

        Public Property BlackList As String = ""
        Public Property WhiteList As String = ""
        Public Property clrError As System.Drawing.Color
        Public Property clrGotFocus As System.Drawing.Color
        Public Property FormatString As String = ""
        Public Property MaxFigure As Integer
        Public Property StyleMode As StyleConstants

        Public Property Value() As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
            m_clrBackColor = Me.BackColor
            Me.BackColor = clrGotFocus
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
            Me.BackColor = m_clrBackColor
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            '▼入力文字の制限（制御文字は除く）─
            If Not Char.IsControl(e.KeyChar) Then
                If InStr(BlackList, e.KeyChar) > 0 OrElse (WhiteList <> "" AndAlso InStr(WhiteList, e.KeyChar) = 0) Then
                    e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace
