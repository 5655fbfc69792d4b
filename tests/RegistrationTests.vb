Imports ZenvaVex

Public Class RegistrationTests
    Inherits FormTest

    ''' <summary>
    ''' Opens the dialog on this registry key with the password Test-4711 and enters Taro with this key.
    ''' </summary>
    Private Function Register(ByVal strRegistryKey As String, ByVal strEntered As String) As clsRegistrationZenvaVexOriginal
        ' The three arguments are the master key, the registry key name and the password, which is
        ' the key that counts as right; the tests pick a different key name each so their stored
        ' values do not meet.
        Dim reg As New clsRegistrationZenvaVexOriginal(MasterKey, strRegistryKey, "Test-4711")
        reg.Show()
        reg.txtUserName.Text = "Taro"
        reg.txtRegistration.Text = strEntered
        ' Clicking entry is where the entered key is compared; with the right one the dialog
        ' closes and disposes itself, so callers check IsDisposed, not Visible.
        reg.cmdEntry.PerformClick()
        Return reg
    End Function

    <Fact>
    Public Sub TheRightKeyIsStoredAndReadBackByANewInstance()
        Dim reg As clsRegistrationZenvaVexOriginal = Register("test_right_key", "Test-4711")
        Assert.True(reg.Registration)
        Assert.True(reg.IsDisposed)

        ' A fresh instance on the same key must find the stored registration on its own: both
        ' boxes locked, the entry button hidden and the cancel button relabelled.
        Dim again As New clsRegistrationZenvaVexOriginal(MasterKey, "test_right_key", "Test-4711")
        again.Show()
        Assert.True(again.Registration)
        Assert.Equal("Taro", again.txtUserName.Text)
        Assert.False(again.txtUserName.Enabled)
        Assert.False(again.txtRegistration.Enabled)
        Assert.False(again.cmdEntry.Visible)
        Assert.Equal("閉じる", again.cmdCancel.Text)
        Assert.Equal("登録いただきありがとうございます", again.Text)
    End Sub

    <Fact>
    Public Sub AWrongKeyWritesNothingAndTheDialogStaysOpen()
        ' The entered key differs from the password only in its last digit, so the check must
        ' compare the whole key.
        Dim reg As clsRegistrationZenvaVexOriginal = Register("test_wrong_key", "Test-4712")
        Assert.False(reg.Registration)
        Assert.True(reg.Visible)
        ' The subkey exists even after a refused key, because construction writes the first-run
        ' date; only the rgn and eun values must be absent.
        Using regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Reg\test_wrong_key")
            Assert.Null(regKey.GetValue("rgn"))
            Assert.Null(regKey.GetValue("eun"))
        End Using
    End Sub

    <Fact>
    Public Sub TheFirstRunDateIsWrittenOnceAndNotMovedByASecondInstance()
        Dim first As New clsRegistrationZenvaVexOriginal(MasterKey, "test_first_run", "Test-4711")
        Assert.Equal(Today, first.FirstRunDate)

        ' Overwriting the stored date with one three days earlier and reading it back proves a
        ' second construction reads the existing value instead of writing today again.
        StoreFirstRunDate("test_first_run", Today.AddDays(-3))
        Dim second As New clsRegistrationZenvaVexOriginal(MasterKey, "test_first_run", "Test-4711")
        Assert.Equal(Today.AddDays(-3), second.FirstRunDate)
    End Sub

    <Fact>
    Public Sub TheInputBoxColoursOnFocusAndRefusesListedCharacters()
        Dim reg As New clsRegistrationZenvaVexOriginal(MasterKey, "test_input_box", "Test-4711")
        reg.Show()
        Dim box As CustomControl.cctTextBox = reg.txtRegistration
        Dim before As Color = box.BackColor
        box.Focus()
        ' The yellow is the clrGotFocus the dialog gives this box; OnEnter saves the old colour
        ' first, so OnLeave below can restore it.
        Assert.Equal(Color.Yellow, box.BackColor)
        reg.txtUserName.Focus()
        Assert.Equal(before, box.BackColor)

        box.BlackList = "x"
        box.WhiteList = "ab"
        ' With both lists set, x is refused by BlackList, c by the non-empty WhiteList that lacks
        ' it, and only a passes, so Handled is True for every key but a.
        For Each keyChar As Char In "xac"
            Dim e As New KeyPressEventArgs(keyChar)
            Raise(box, "OnKeyPress", e)
            Assert.Equal(keyChar <> "a"c, e.Handled)
        Next
    End Sub
End Class
