' Lets the user maintain and pick from the user-defined scales held in shared arrays indexed by
' position, with the count in UDSAvailable. Add and Edit open frmScalesEdit after setting FormMode
' (-1 for a new scale, otherwise the chosen index), and Create opens frmScalesCreate; each
' successful dialog refreshes the list and marks the table as changed. Closing stores the picked
' index in UDSSelected and writes the table out only if something changed.
Option Explicit On

Public Class frmScales
    ''' <summary>
    ''' Set by every successful add, edit, create or delete so the table is saved on close only when
    ''' it changed.
    ''' </summary>
    Dim resave As Boolean = False

    Private Sub frmScales_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        UpdateAvailableUDS()
        resave = False
    End Sub


    Private Sub butAdd_Click(sender As Object, e As System.EventArgs) Handles butAdd.Click
        ' -1 tells the editor to make a new scale rather than edit an existing index.
        FormMode = -1
        If frmScalesEdit.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        UpdateAvailableUDS()
        resave = True
    End Sub

    Private Sub butEdit_Click(sender As Object, e As System.EventArgs) Handles butEdit.Click
        If listboxScales.SelectedItems.Count <> 1 Then Exit Sub

        FormMode = returnUDSIndex()

        If frmScalesEdit.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        UpdateAvailableUDS()

        resave = True
    End Sub

    Private Sub butCreate_Click(sender As Object, e As System.EventArgs) Handles butCreate.Click
        If frmScalesCreate.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        UpdateAvailableUDS()
        resave = True
    End Sub

    Private Sub butDelete_Click(sender As Object, e As System.EventArgs) Handles butDelete.Click
        Dim del As Boolean = True
        Dim index As Integer = 0

        If listboxScales.SelectedItems.Count <> 1 Then Exit Sub

        index = returnUDSIndex()

        If index < 0 Then Exit Sub

        'check for standard scale deletion - can't!
        If UDSStandard(index) Then
            MsgBox("This scale cannot be deleted as it is a standard scale.", MsgBoxStyle.Information)
            del = False
        End If

        If Not del Then Exit Sub

        ' Closes the gap by shifting each later scale down one slot; with 5 scales and index 2,
        ' entries 3 and 4 move to 2 and 3.
        For i As Integer = index To (UDSAvailable - 2)
            UDSName(i) = UDSName(i + 1)
            For j As Integer = 0 To 5
                UDSTerm(i, j) = UDSTerm(i + 1, j)
            Next
            UDSFormat(i) = UDSFormat(i + 1)
            UDSStandard(i) = UDSStandard(i + 1)
            UDSMin(i) = UDSMin(i + 1)
            UDSMax(i) = UDSMax(i + 1)
            UDSRImin(i) = UDSRImin(i + 1)
            UDSRImax(i) = UDSRImax(i + 1)
        Next

        ' The count drops to 4 in that example, so the last slot is no longer listed.
        UDSAvailable -= 1
        UpdateAvailableUDS()
        resave = True
    End Sub

    Private Sub butClose_Click(sender As Object, e As System.EventArgs) Handles butClose.Click
        If listboxScales.SelectedItems.Count <= 0 Then
            MsgBox("Please select a scale.", MsgBoxStyle.Information)
            ' Resetting the result to None leaves the dialog open until a scale is chosen.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        Else
            ' select the scale

            UDSSelected = returnUDSIndex()

            ' resave the table!
            If resave Then
                SaveScaleTable()
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub listboxScales_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles listboxScales.MouseDoubleClick
        ' Double-clicking a scale reuses the close logic; the arguments are unused there.
        butClose_Click(Nothing, Nothing)
    End Sub

    Private Sub UpdateAvailableUDS()
        ' simply updates the ListBox with available UDS (now saved)

        listboxScales.Items.Clear()
        For i As Integer = 0 To UDSAvailable - 1
            listboxScales.Items.Add(UDSName(i))
        Next

        labNoOf.Text = UDSAvailable.ToString & " of " & UDSMaxAvailable.ToString
        ' Restores the previous selection by its name.
        listboxScales.Text = UDSName(UDSSelected)


        butAdd.Enabled = (UDSAvailable < UDSMaxAvailable)

    End Sub

    Private Function returnUDSIndex() As Integer
        ' Matching is by name against the listed entries, so with duplicate names the first match
        ' wins.
        If listboxScales.SelectedItems.Count <> 1 Then Return (-1)

        Dim i As Integer = 0

        For i = 0 To UDSAvailable - 1
            If UDSName(i) = listboxScales.SelectedItem.ToString Then
                Return (i)
            End If
        Next
    End Function

End Class
