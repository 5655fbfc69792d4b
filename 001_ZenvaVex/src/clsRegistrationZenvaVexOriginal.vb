' Shows a registration window that stores and checks a registration code, a user name and a
' first-run date under HKEY_CURRENT_USER\Software\Reg\ plus a subkey given by the caller. The
' constructor accepts the subkey and the expected code only when the caller's master key matches
' the class constant. It then runs msub_Registration, which compares the stored code with the
' expected one and either locks the form as registered or records the first-run date. Stored
' values pass through EncryptString on the way in and DecryptString on the way out, both keyed
' from the program ID. Callers read the outcome through Registration and FirstRunDate.
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Win32

Public Class clsRegistrationZenvaVexOriginal
    Inherits System.Windows.Forms.Form

    Const mcst_strProgramName As String = "レジスト画面"
    Const mcst_strProgramID As String = "RegForm"
    ''' <summary>
    ''' Callers must pass this exact value to New, otherwise the registry subkey and the expected
    ''' code stay unset.
    ''' </summary>
    Const mcst_strMasterKey As String = "ZenvaVexS0ft"

    ''' <summary>
    ''' These are short registry value names for the encrypted registration code, the first-run date
    ''' and the user name.
    ''' </summary>
    Const mcst_strRegistryName As String = "rgn"
    Const mcst_strFirstRunDate As String = "frd"
    Const mcst_strEntryUserName As String = "eun"

    Private m_strTitle As String
    Private m_strRegistryKey As String
    Private m_strUserName As String
    Private m_strRegistration As String
    Private m_strFirstRunDate As String
    'エラーかどうか
    Private m_blnError As Boolean
    'レジストされていればtrue
    Private m_blnRegistration As Boolean

    Public Sub New(ByVal strMasterKey As String, ByVal strRegistryKey As String, ByVal strRegistration As String)

        ' この呼び出しはデザイナから必要です。
        InitializeComponent()
        'レジストがあればtrue
        m_blnRegistration = False

        '▼マスターキーが同じなら─
        If strMasterKey = mcst_strMasterKey Then
            '▼レジスト対象キーを設定─
            m_strRegistryKey = strRegistryKey
            'パスワード設定
            m_strRegistration = strRegistration
            Call msub_Registration()
            '▲処理終了─
        End If
        '▲終了─

    End Sub

    ''' <summary>
    ''' This runs from both New and the Load handler, so the checks and any first-run write happen
    ''' twice for a shown form. Load copies the title set by the first pass into the caption before
    ''' it makes its second call.
    ''' </summary>
    Private Sub msub_Registration()
        '▼レジストが一致─
        If (mfnc_strValue() = m_strRegistration) Then
            txtUserName.Text = m_strUserName
            txtRegistration.Text = m_strRegistration
            txtUserName.Enabled = False
            txtRegistration.Enabled = False
            cmdEntry.Visible = False
            cmdCancel.Text = "閉じる"
            m_strTitle = "登録いただきありがとうございます"
            'レジスト済み
            m_blnRegistration = True
            '▲処理終了─
        Else
            '▼新規レジストなら─
            If (Not mfnc_blnNewReg()) Then
                '初回起動日時設定
                mfnc_blnEntFirstRunDate()
            End If

            '起動日時取得
            m_strFirstRunDate = mfnc_datFirstRunDate()
            'タイトル設定
            m_strTitle = mcst_strProgramName
            '▲処理終了─
        End If
    End Sub
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = m_strTitle
        Call msub_Registration()
    End Sub

    Private Sub cmdEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntry.Click
        ' The typed code must equal the expected code exactly, because trimming is applied only
        ' when saving. A code padded with spaces is rejected here.
        If (txtRegistration.Text = m_strRegistration) Then

            Dim regKey As RegistryKey

            Dim strOutPut As String

            strOutPut = EncryptString(txtRegistration.Text.Trim(), mcst_strProgramID)

            'キーを開く
            regKey = Registry.CurrentUser.CreateSubKey("Software\Reg\" & m_strRegistryKey)

            'キーの値を設定する
            regKey.SetValue(mcst_strRegistryName, strOutPut)

            'ユーザー名も暗号化
            strOutPut = EncryptString(txtUserName.Text.Trim(), mcst_strProgramID)
            regKey.SetValue(mcst_strEntryUserName, strOutPut)

            'HKEY_CURRENT_USER\Software\xxxxx\yyyyyキーを閉じる
            regKey.Close()

            'レジスト済み
            m_blnRegistration = True

            ' m_blnRegistration is set before closing, so the caller can read Registration after
            ' the form returns.
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The password gives a key and IV, and the UTF-8 bytes are encrypted with Rijndael in the
    ''' class's default mode and padding, then Base64-encoded. The same password always gives the
    ''' same key and IV, so equal inputs give equal outputs, which DecryptString depends on.
    ''' </summary>
    Private Function EncryptString(ByVal sourceString As String, ByVal password As String) As String

        Dim rijndael As New RijndaelManaged()
        Dim key() As Byte = Nothing
        Dim iv() As Byte = Nothing
        'パスワードから共有キーと初期化ベクタを作成
        GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)

        rijndael.Key = key
        rijndael.IV = iv

        Dim strBytes As Byte() = Encoding.UTF8.GetBytes(sourceString)

        Dim encryptor As ICryptoTransform = rijndael.CreateEncryptor()
        Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        encryptor.Dispose()

        'byte型配列を文字列にして返す
        Return Convert.ToBase64String(encBytes)
    End Function


    ''' <summary>
    ''' This reverses EncryptString. Any failure, such as text that is not Base64 or bad padding, is
    ''' swallowed and gives an empty string.
    ''' </summary>
    Private Function DecryptString(ByVal sourceString As String, ByVal password As String) As String

        Dim result As String = ""

        Try

            Dim rijndael As New RijndaelManaged()
            Dim key() As Byte = Nothing
            Dim iv() As Byte = Nothing
            'パスワードから共有キーと初期化ベクタを作成
            GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)

            rijndael.Key = key
            rijndael.IV = iv

            'byte型配列をCrypto化
            Dim strParseBytes As Byte() = Convert.FromBase64String(sourceString)

            Dim decryptor As ICryptoTransform = rijndael.CreateDecryptor()
            Dim decBytes As Byte() = decryptor.TransformFinalBlock(strParseBytes, 0, strParseBytes.Length)
            decryptor.Dispose()

            'byte型配列を文字列にして返す
            result = Encoding.UTF8.GetString(decBytes)

        Catch ex As Exception

        End Try

        Return result
    End Function

    ''' <summary>
    ''' The key and IV are consecutive slices of one PBKDF2 stream with a fixed salt, so the order
    ''' of the two GetBytes calls matters. With the default 256-bit key and 128-bit block, the first
    ''' 32 bytes become the key and the next 16 become the IV.
    ''' </summary>
    Private Sub GenerateKeyFromPassword(ByVal password As String, ByVal keySize As Integer, ByRef key As Byte(), ByVal blockSize As Integer, ByRef iv As Byte())

        Dim bytesSalt As Byte() = Encoding.UTF8.GetBytes("saltは必ず8バイト以上")
        Dim deriveBytes As New Rfc2898DeriveBytes(password, bytesSalt)

        'パスワードから共有キーと初期化ベクタを生成する
        'Rfc2898DeriveBytesオブジェクトを使用して生成するときは繰り返し処理回数を普通は1000以上にすることが推奨されている
        deriveBytes.IterationCount = 1000

        'キーサイズとブロックサイズはビット数であるため、8で割ってからバイト数を取得する
        key = deriveBytes.GetBytes(keySize \ 8)
        iv = deriveBytes.GetBytes(blockSize \ 8)
    End Sub

    ''' <summary>
    ''' The result is the decrypted stored code, or an empty string when the subkey or value is
    ''' absent. As a side effect, m_strUserName is filled from the stored encrypted user name.
    ''' </summary>
    Private Function mfnc_strValue() As String
        mfnc_strValue = ""
        Try
            Dim retV As Object
            Dim regKey As RegistryKey

            ' キーを開く
            regKey = Registry.CurrentUser.OpenSubKey("Software\Reg\" & m_strRegistryKey, False)

            'キーがある場合
            If (Not (regKey Is Nothing)) Then

                '値を取得する
                retV = regKey.GetValue(mcst_strRegistryName, "")
                ' A registry value that is not a String makes DirectCast throw, and the catch then
                ' leaves the result empty.
                mfnc_strValue = DirectCast(retV, String)


                If (mfnc_strValue.Trim().Length > 0) Then
                    'レジストキー復号
                    mfnc_strValue = DecryptString(mfnc_strValue, mcst_strProgramID)

                    '登録されていたユーザー名
                    m_strUserName = DecryptString(DirectCast(regKey.GetValue(mcst_strEntryUserName, ""), String), mcst_strProgramID)

                End If

                'HKEY_CURRENT_USER\Software\xxxxx\yyyyyキーを閉じる
                regKey.Close()

            End If

        Catch ex As Exception
        Finally

        End Try

    End Function

    ''' <summary>
    ''' A first-run date is stored first if none exists, then it is read and decrypted. The result
    ''' is Nothing (the minimum Date) when the value is missing or not a date. m_blnError is set on
    ''' an exception.
    ''' </summary>
    Private Function mfnc_datFirstRunDate() As Date
        mfnc_datFirstRunDate = Nothing

        Dim strWork As String
        Dim regKey As RegistryKey

        strWork = ""
        Try

            If (Not mfnc_blnNewReg()) Then
                '初回起動日時設定
                mfnc_blnEntFirstRunDate()
            End If


            ' キーを開く
            regKey = Registry.CurrentUser.OpenSubKey("Software\Reg\" & m_strRegistryKey, False)

            'キーがある場合
            If (Not (regKey Is Nothing)) Then

                '値を取得する
                strWork = DirectCast(regKey.GetValue(mcst_strFirstRunDate, ""), String)

                '日付復号
                strWork = DecryptString(strWork, mcst_strProgramID)


                '日付であれば日付値に設定
                If IsDate(strWork) Then
                    ' DateValue keeps only the date part, which matches the yyyy/MM/dd text
                    ' written by mfnc_blnEntFirstRunDate.
                    mfnc_datFirstRunDate = DateValue(strWork)
                End If

            End If

            'HKEY_CURRENT_USER\Software\xxxxx\yyyyyキーを閉じる
            regKey.Close()

        Catch ex As Exception
            m_blnError = True
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Today's date, formatted as yyyy/MM/dd and encrypted, is stored. Any existing value is
    ''' overwritten, so callers check mfnc_blnNewReg first.
    ''' </summary>
    Private Sub mfnc_blnEntFirstRunDate()
        Try
            Dim strWork As String
            Dim regKey As RegistryKey


            strWork = EncryptString(Format(Now, "yyyy/MM/dd"), mcst_strProgramID)


            'キーを開く
            regKey = Registry.CurrentUser.CreateSubKey("Software\Reg\" & m_strRegistryKey)

            'キーの値を設定する
            regKey.SetValue(mcst_strFirstRunDate, strWork)

            'HKEY_CURRENT_USER\Software\xxxxx\yyyyyキーを閉じる
            regKey.Close()

        Catch ex As Exception
            m_blnError = True
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' The result is True only when the subkey exists and holds a non-blank first-run date value.
    ''' An exception leaves it False.
    ''' </summary>
    Private Function mfnc_blnNewReg() As Boolean
        mfnc_blnNewReg = False
        Dim regKey As RegistryKey

        Try

            ' キーを開く
            regKey = Registry.CurrentUser.OpenSubKey("Software\Reg\" & m_strRegistryKey, False)

            If (Not regKey Is Nothing) Then
                If DirectCast(regKey.GetValue(mcst_strFirstRunDate, ""), String).Trim().Length > 0 Then
                    mfnc_blnNewReg = True
                End If
            End If

            'HKEY_CURRENT_USER\Software\xxxxx\yyyyyキーを閉じる
            regKey.Close()

        Catch ex As Exception
        Finally

        End Try
    End Function


    ''' <summary>
    ''' Each read goes to the registry and may write the first-run date if none exists yet.
    ''' </summary>
    Public ReadOnly Property FirstRunDate() As Date
        Get
            Return mfnc_datFirstRunDate()
        End Get
    End Property

    ''' <summary>
    ''' This is True once the stored code matched during the checks or a correct code was saved with
    ''' the entry button.
    ''' </summary>
    Public ReadOnly Property Registration() As Boolean
        Get
            Return m_blnRegistration
        End Get
    End Property
End Class
