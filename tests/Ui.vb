Imports System.Reflection
Imports ZenvaVex

' The forms share Application.OpenForms and the registry, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: modal dialogs are answered from a timer on the
''' test's thread, and events the form wires are raised on the control that raises them.
''' </summary>
Friend Module Ui

    Friend Const MasterKey As String = "ZenvaVexS0ft"

    ''' <summary>
    ''' Runs each handler, in order, on the next modal dialog that is shown on this thread.
    ''' </summary>
    Friend Function OnDialogs(ByVal ParamArray handlers() As Action(Of Form)) As Timer
        Dim queue As New Queue(Of Action(Of Form))(handlers)
        Dim last As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If queue.Count > 0 AndAlso dialog.Modal AndAlso dialog.Visible AndAlso dialog IsNot last Then
                    last = dialog
                    queue.Dequeue()(dialog)
                End If
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Clicks these buttons on the next dialogs, one each, and keeps each dialog's message (a
    ''' message box's text, else the title) in messages.
    ''' </summary>
    Friend Function Answer(ByVal messages As List(Of String), ByVal ParamArray strButtons() As String) As Timer
        Return OnDialogs(strButtons.Select(Function(strButton) New Action(Of Form)(
            Sub(dialog)
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                Click(dialog, strButton)
            End Sub)).ToArray())
    End Function

    Friend Sub Click(ByVal parent As Control, ByVal strButton As String)
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = strButton Then
                CType(child, Button).PerformClick()
                Exit Sub
            End If
            Click(child, strButton)
        Next
    End Sub

    ''' <summary>
    ''' Shows the viewer with the trial prompt answered No; its version check finds no server.
    ''' </summary>
    Friend Function ShowViewer(Optional ByVal frm As frmPrintScreenViewer = Nothing) As frmPrintScreenViewer
        If frm Is Nothing Then
            frm = New frmPrintScreenViewer
        End If
        Using Answer(New List(Of String), "No")
            frm.Show()
        End Using
        Return frm
    End Function

    ''' <summary>
    ''' Picks a folder through the form's own folder dialog, answered OK.
    ''' </summary>
    Friend Sub SelectFolder(ByVal frm As frmPrintScreenViewer, ByVal cmdSelect As Button, ByVal strFolder As String)
        frm.FolderBrowserDialog1.SelectedPath = strFolder
        Using Answer(New List(Of String), "OK")
            cmdSelect.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Raises an event on a control the way the control itself does, through its On... method.
    ''' </summary>
    Friend Sub Raise(ByVal target As Control, ByVal strMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Friend Sub WaitUntil(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' A new folder holding small images under these names, written in the order given.
    ''' </summary>
    Friend Function ImageFolder(ByVal ParamArray strNames() As String) As String
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(strFolder)
        For Each strName As String In strNames
            Using bmp As New Bitmap(4, 4)
                bmp.Save(IO.Path.Combine(strFolder, strName), Imaging.ImageFormat.Png)
            End Using
        Next
        Return strFolder
    End Function

    ''' <summary>
    ''' Stores a first-run date under a registry key through the dialog's own encryption.
    ''' </summary>
    Friend Sub StoreFirstRunDate(ByVal strKey As String, ByVal datFirst As Date)
        Using reg As New clsRegistrationZenvaVexOriginal(MasterKey, strKey, "unused")
            Dim encrypt As MethodInfo = GetType(clsRegistrationZenvaVexOriginal).GetMethod("EncryptString", BindingFlags.Instance Or BindingFlags.NonPublic)
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Reg\" & strKey)
                regKey.SetValue("frd", encrypt.Invoke(reg, New Object() {Format(datFirst, "yyyy/MM/dd"), "RegForm"}))
            End Using
        End Using
    End Sub
End Module

''' <summary>
''' Closes every form a test left open.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
    End Sub
End Class
