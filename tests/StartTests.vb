Imports System.Reflection
Imports ZenvaVex

Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub TheProgramsMainFormOpensWithNoFolderChosen()
        ' Reflection reaches the project's startup code, so this checks the form the program
        ' itself creates as MainForm; CType fails if it is another type.
        Dim appType As Type = GetType(frmPrintScreenViewer).Assembly.GetType("ZenvaVex.My.MyApplication")
        Dim app As Object = Activator.CreateInstance(appType, True)
        appType.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim mainForm As Object = appType.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app)

        Dim frm As frmPrintScreenViewer = ShowViewer(CType(mainForm, frmPrintScreenViewer))

        Assert.True(frm.Visible)
        Assert.Equal("[ フォルダーを選択してください ]", frm.lblPathNameTimely.Text)
        Assert.Equal("[ フォルダーを選択してください ]", frm.lblPathNameTurn.Text)
    End Sub

    <Fact>
    Public Sub PastTheTrialTheStartPromptsAndNoClosesTheProgram()
        ' A first-run date eight days back puts the start past the trial.
        StoreFirstRunDate("psv", Today.AddDays(-8))
        Try
            Dim messages As New List(Of String)
            Dim frm As New frmPrintScreenViewer
            ' The trial prompt is answered No, and the message box that follows is answered OK;
            ' messages keeps both texts in that order.
            Using Answer(messages, "No", "OK")
                frm.Show()
            End Using

            Assert.Contains("試用期間を過ぎてしまいました。", messages(0))
            Assert.Equal("プログラムを終了します。", messages(1))
            Assert.True(frm.IsDisposed)
        Finally
            ' Deleting the key runs even when an assertion fails, so later viewers start with no
            ' stored first-run date.
            Registry.CurrentUser.DeleteSubKeyTree("Software\Reg\psv")
        End Try
    End Sub
End Class
