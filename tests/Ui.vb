Imports System.Collections.Generic
Imports System.Reflection

''' <summary>
''' Drives the program as a user would: starts the main form as the program starts it and, while a
''' handler runs, answers the message boxes and dialogs that it shows.
''' </summary>
Module Ui

    ''' <summary>The texts of the message boxes shown while Run ran.</summary>
    Public Messages As New List(Of String)
    ''' <summary>The button that answers a message box.</summary>
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly dialogActions As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New List(Of Form)

    ''' <summary>
    ''' Closes the main form of an earlier test, resets the settings and the scale table, lets setUp
    ''' change the settings, and shows the main form that the program's start shows.
    ''' </summary>
    Public Function StartMain(Optional ByVal setUp As Action = Nothing) As frmMain
        CloseMain()
        ' Reset alone keeps what an earlier run saved when no setting has been read yet under Mono.
        For Each setting As Configuration.SettingsProperty In melvavo.My.MySettings.Default.Properties
            melvavo.My.MySettings.Default(setting.Name) = CStr(setting.DefaultValue)
        Next
        IO.File.Copy("ScaleTable.original.csv", "ScaleTable.csv", True)
        If setUp IsNot Nothing Then setUp()
        Return ShowMain()
    End Function

    ''' <summary>Closes the main form and starts it again with the settings it saved.</summary>
    Public Function Restart() As frmMain
        CloseMain()
        melvavo.My.MySettings.Default.Reload()
        Return ShowMain()
    End Function

    Private Function ShowMain() As frmMain
        Messages.Clear()
        Answer = DialogResult.Yes
        Dim main As frmMain = melvavo.My.MyProject.Forms.frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Closes the main form as a user does, which saves the settings.</summary>
    Public Sub CloseMain()
        If Application.OpenForms.OfType(Of frmMain).Any() Then
            melvavo.My.MyProject.Forms.frmMain.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>Queues what to do with the next dialog, of type T, that a handler shows.</summary>
    Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        dialogActions.Enqueue(Sub(f) action(DirectCast(f, T)))
    End Sub

    ''' <summary>
    ''' Runs a user's action. Message boxes it shows are answered with Answer, and dialogs with the
    ''' queued actions (or Cancel when none is left).
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Dim watcher As New Timer With {.Interval = 30}
        AddHandler watcher.Tick, AddressOf Watch
        watcher.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            watcher.Stop()
            watcher.Dispose()
        End Try
    End Sub

    ''' <summary>Presses Enter in a box, as a user does after typing a value.</summary>
    Public Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Focus()
        box.Text = text
        Run(Sub() RaiseKey(box, ChrW(13)))
    End Sub

    ''' <summary>Raises KeyPress on a control; returns whether the control swallowed the key.</summary>
    Public Function RaiseKey(ByVal box As Control, ByVal key As Char) As Boolean
        Dim args As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {args})
        Return args.Handled
    End Function

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each shown As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not shown.Modal OrElse Not shown.Visible OrElse handled.Contains(shown) Then Continue For
            handled.Add(shown)
            AddHandler shown.VisibleChanged, AddressOf Forget
            Dim dialog As Form = shown
            If dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                dialog.BeginInvoke(New Action(Sub() Finish(dialog, Answer)))
            ElseIf dialogActions.Count > 0 Then
                Dim action As Action(Of Form) = dialogActions.Dequeue()
                dialog.BeginInvoke(New Action(Sub()
                                                  dialog.DialogResult = DialogResult.None
                                                  ' A dialog whose action failed is closed too, so that the test goes on to fail.
                                                  Try
                                                      action(dialog)
                                                  Finally
                                                      If dialog.Visible And dialog.DialogResult = DialogResult.None Then Finish(dialog, DialogResult.Cancel)
                                                  End Try
                                              End Sub))
            Else
                dialog.BeginInvoke(New Action(Sub() Finish(dialog, DialogResult.Cancel)))
            End If
            Exit For
        Next
    End Sub

    Private Sub Finish(ByVal dialog As Form, ByVal result As DialogResult)
        dialog.DialogResult = result
    End Sub

    ''' <summary>A dialog that closes may be shown again, and is then answered again.</summary>
    Private Sub Forget(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog As Form = DirectCast(sender, Form)
        If dialog.Visible Then Exit Sub
        handled.Remove(dialog)
        RemoveHandler dialog.VisibleChanged, AddressOf Forget
    End Sub

    ''' <summary>
    ''' Runs a print to the default printer, the PDF printer of the README, and returns the text of
    ''' the PDF file that it writes.
    ''' </summary>
    Public Function PrintedText(ByVal print As Action) As String
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(folder)
        Dim before As String() = IO.Directory.GetFiles(folder, "*.pdf")
        Run(print)
        Dim printedFile As String = Nothing
        Dim waited As Integer = 0
        While printedFile Is Nothing And waited < 60000
            Threading.Thread.Sleep(500)
            waited += 500
            printedFile = IO.Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault()
        End While
        Assert.NotNull(printedFile)
        Threading.Thread.Sleep(1000)
        Dim reader As Process = Process.Start(New ProcessStartInfo("pdftotext", "-raw """ & printedFile & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = reader.StandardOutput.ReadToEnd()
        reader.WaitForExit()
        Return text
    End Function

End Module
