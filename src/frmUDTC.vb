''' <summary>
''' Lets the user edit a name, a "compensate to" temperature and a nine-entry table held in the
''' shared UDTCName, UDTCTemp and UDTCTable. On load, those values are copied into the text boxes.
''' OK parses every box, and at the first invalid one it focuses and selects that box and leaves the
''' stored values unchanged. Only when all boxes parse does it copy them back and set DialogResult
''' to OK. Commas and semicolons are kept out of the name both while typing and again at OK.
''' </summary>
Public Class frmUDTC

    Private Sub frmUDTC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtName.Text = UDTCName

        txtCompensateTo.Text = UDTCTemp.ToString("0.0")

        ' Each box name divided by ten gives the table index, e.g. txt30 shows UDTCTable(3).
        txt0.Text = UDTCTable(0).ToString("0.0000")
        txt10.Text = UDTCTable(1).ToString("0.0000")
        txt20.Text = UDTCTable(2).ToString("0.0000")
        txt30.Text = UDTCTable(3).ToString("0.0000")
        txt40.Text = UDTCTable(4).ToString("0.0000")
        txt50.Text = UDTCTable(5).ToString("0.0000")
        txt60.Text = UDTCTable(6).ToString("0.0000")
        txt70.Text = UDTCTable(7).ToString("0.0000")
        txt80.Text = UDTCTable(8).ToString("0.0000")

        ActiveControl = txtName
        txtName.Select(0, 0)

    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' The values are kept only once every box is read, so a refused dialog changes nothing.
        Dim CompensateTo As Double
        Dim Table(8) As Double

        ' Pasted text bypasses the KeyPress filter, so the name is checked again here.
        If txtName.Text.Contains(",") Or txtName.Text.Contains(";") Then

            txtName.Focus()
            txtName.SelectAll()
            Exit Sub

        End If

        Try

            ' CDbl uses the current culture, and empty or non-numeric text throws.
            CompensateTo = CDbl(txtCompensateTo.Text)

        Catch ex As Exception

            txtCompensateTo.Focus()
            txtCompensateTo.SelectAll()
            Exit Sub

        End Try

        Dim control As TextBox

        For i As Integer = 0 To 8

            ' Maps the index to its box, e.g. i = 3 gives txt30, and Case Else covers 8.
            Select Case i

                Case 0 : control = txt0
                Case 1 : control = txt10
                Case 2 : control = txt20
                Case 3 : control = txt30
                Case 4 : control = txt40
                Case 5 : control = txt50
                Case 6 : control = txt60
                Case 7 : control = txt70
                Case Else : control = txt80

            End Select

            Try

                Table(i) = CDbl(control.Text)

            Catch ex As Exception

                control.Focus()
                control.SelectAll()
                Exit Sub
            End Try

        Next

        UDTCName = txtName.Text
        UDTCTemp = CompensateTo
        For i As Integer = 0 To 8
            UDTCTable(i) = Table(i)
        Next

        ' Setting DialogResult closes the modal dialog, while each early Exit Sub keeps it open.
        DialogResult = DialogResult.OK

    End Sub

    Private Sub txtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress

        If CStr(e.KeyChar) = "," Or CStr(e.KeyChar) = ";" Then

            e.Handled = True

        End If

    End Sub

End Class
