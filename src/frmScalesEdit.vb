Public Class frmScalesEdit

    ''' <summary>
    ''' The boxes in the order of the values they hold: constants A to F, the value limits and the
    ''' RI limits.
    ''' </summary>
    Private Function ValueBoxes() As TextBox()
        Return New TextBox() {txtA, txtB, txtC, txtD, txtE, txtF, txtMin, txtMax, txtRImin, txtRImax}
    End Function

    Private Sub frmScalesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FormMode -1 adds a new scale, any other value edits the scale at that index.
        If FormMode = -1 Then
            Text = "Add Scale"
            txtName.Text = ""
            comboFormat.Text = "0.00"
            For Each box As TextBox In ValueBoxes()
                box.Text = "0"
            Next
        Else
            Text = "Edit Scale"
            txtName.Text = UDSName(FormMode)
            comboFormat.Text = UDSFormat(FormMode)
            For term As Integer = 0 To 5
                ValueBoxes()(term).Text = UDSTerm(FormMode, term).ToString
            Next
            txtMin.Text = UDSMin(FormMode).ToString
            txtMax.Text = UDSMax(FormMode).ToString
            txtRImin.Text = UDSRImin(FormMode).ToString
            txtRImax.Text = UDSRImax(FormMode).ToString
        End If
        ActiveControl = txtName
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim values(9) As Single
        Dim boxes() As TextBox = ValueBoxes()
        Dim index As Integer

        If (txtName.Text = "") Then
            MsgBox("Enter a scale name.", MsgBoxStyle.Information)
            txtName.Focus()
            txtName.SelectAll()
            Exit Sub
        End If

        ' Commas and semicolons are the separators of the scale table.
        If txtName.Text.Contains(",") Or txtName.Text.Contains(";") Then
            MsgBox("Ensure that the scale name does not contain either ',' or ';' characters.", MsgBoxStyle.Exclamation)
            txtName.Focus()
            txtName.SelectAll()
            Exit Sub
        End If

        For scale As Integer = 0 To UDSAvailable - 1
            If UDSName(scale) = txtName.Text And scale <> FormMode Then
                MsgBox("There is already a user defined scale using the name " & txtName.Text & ".", MsgBoxStyle.Exclamation)
                txtName.Focus()
                txtName.SelectAll()
                Exit Sub
            End If
        Next

        ' Every value is read before any is stored, so a box that fails leaves the scale as it was.
        For i As Integer = 0 To 9
            Try
                values(i) = CSng(boxes(i).Text)
            Catch ex As Exception
                boxes(i).Focus()
                boxes(i).SelectAll()
                Exit Sub
            End Try
        Next

        If FormMode = -1 Then
            index = UDSAvailable
            UDSStandard(index) = 0
            UDSAvailable += 1
        Else
            index = FormMode
        End If

        UDSName(index) = txtName.Text
        UDSFormat(index) = comboFormat.Text
        For term As Integer = 0 To 5
            UDSTerm(index, term) = values(term)
        Next
        UDSMin(index) = values(6)
        UDSMax(index) = values(7)
        UDSRImin(index) = values(8)
        UDSRImax(index) = values(9)
        DialogResult = DialogResult.OK
    End Sub

End Class
