<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsRegistrationZenvaVexOriginal
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(clsRegistrationZenvaVexOriginal))
        Me.cmdEntry = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRegistration = New ZenvaVex.CustomControl.cctTextBox()
        Me.txtUserName = New ZenvaVex.CustomControl.cctTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdEntry
        '
        Me.cmdEntry.Location = New System.Drawing.Point(8, 67)
        Me.cmdEntry.Name = "cmdEntry"
        Me.cmdEntry.Size = New System.Drawing.Size(75, 23)
        Me.cmdEntry.TabIndex = 3
        Me.cmdEntry.Text = "登録"
        Me.cmdEntry.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(207, 67)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtRegistration)
        Me.Panel1.Controls.Add(Me.txtUserName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(7, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(275, 50)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(-2, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "レジストリキー"
        '
        'txtRegistration
        '
        Me.txtRegistration.BlackList = ""
        Me.txtRegistration.clrError = System.Drawing.Color.Pink
        Me.txtRegistration.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtRegistration.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtRegistration.FormatString = ""
        Me.txtRegistration.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRegistration.Location = New System.Drawing.Point(113, 28)
        Me.txtRegistration.MaxFigure = 7
        Me.txtRegistration.MaxLength = 10
        Me.txtRegistration.Name = "txtRegistration"
        Me.txtRegistration.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRegistration.Size = New System.Drawing.Size(76, 21)
        Me.txtRegistration.StyleMode = ZenvaVex.CustomControl.cctTextBox.StyleConstants.Normal
        Me.txtRegistration.TabIndex = 2
        Me.txtRegistration.Value = ""
        Me.txtRegistration.WhiteList = ""
        '
        'txtUserName
        '
        Me.txtUserName.BlackList = ""
        Me.txtUserName.clrError = System.Drawing.Color.Pink
        Me.txtUserName.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtUserName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtUserName.FormatString = ""
        Me.txtUserName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUserName.Location = New System.Drawing.Point(113, 1)
        Me.txtUserName.MaxFigure = 7
        Me.txtUserName.MaxLength = 20
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(142, 21)
        Me.txtUserName.StyleMode = ZenvaVex.CustomControl.cctTextBox.StyleConstants.Normal
        Me.txtUserName.TabIndex = 1
        Me.txtUserName.Value = ""
        Me.txtUserName.WhiteList = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(-2, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ユーザー名"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(255, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "様"
        '
        'clsRegistrationZenvaVexOriginal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 96)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdEntry)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdEntry As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRegistration As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtUserName As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
