Imports melvavo.classUDS

Public Class frmScalesCreatePoint

    Public Enum frmModes
        newpoint
        alterpoint
        deletepoint
    End Enum

    Public Enum inscales
        ri
        brix
    End Enum

    ''' <summary>
    ''' The caller sets these before the form loads. Alter and delete modes read datapoint in Load.
    ''' </summary>
    Public frmMode As frmModes
    Public datapoint As datapoint

    Private Sub frmScalesCreatePoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'The form title
        If frmMode = frmModes.newpoint Then
            Me.Text = "Enter new sample data"
        ElseIf frmMode = frmModes.alterpoint Then
            Me.Text = "Edit sample data"
        Else
            Me.Text = "Delete this pair?"
        End If

        If frmMode <> frmModes.deletepoint Then
            'Enable options
            radbutRI.Enabled = True
            radbutBrix.Enabled = True
            txtRI.Enabled = True
            txtBrix.Enabled = True
            txtActual.Enabled = True
            'Set radio buttons based upon the variable inscale, textboxes to the recent entry
            If frmScalesCreate.inscale = inscales.ri Then
                ' Setting Checked also raises CheckedChanged, which moves focus to the matching
                ' textbox.
                radbutRI.Checked = True
                ActiveControl = txtRI
            Else
                radbutBrix.Checked = True
                ActiveControl = txtBrix
            End If
            If frmMode = frmModes.alterpoint Then
                'If alter, use the current values
                txtRI.Text = datapoint.ri.ToString("0.00000")
                txtBrix.Text = datapoint.brix.ToString("0.00")
                txtActual.Text = datapoint.actual.ToString
            Else
                'If new entry, use blank text
                txtRI.Text = ""
                txtBrix.Text = ""
                txtActual.Text = ""
            End If
        Else
            'If delete, show the values to be deleted
            txtRI.Text = datapoint.ri.ToString("0.00000")
            txtBrix.Text = datapoint.brix.ToString("0.00")
            txtActual.Text = datapoint.actual.ToString(frmScalesCreate.uds.actnumformat)
            'Disable options
            radbutRI.Enabled = False
            radbutBrix.Enabled = False
            txtRI.Enabled = False
            txtBrix.Enabled = False
            txtActual.Enabled = False
        End If
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        'Initialize the variable as controls are checked
        Dim CrossCheck As Boolean = True

        If frmMode = frmModes.deletepoint Then
            ' Delete mode returns OK without reading any textbox.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Sub
        End If

        'Read & check the RI or Brix texbox depending upon radiobutton chosen
        If radbutRI.Checked = True Then
            Try
                ' Text converts to Double implicitly, so blank or non-numeric input throws and is
                ' caught as a failed check. Accepted range is 1.33 to 1.58 inclusive.
                Dim t As Double = txtRI.Text
                If t < 1.33 Or t > 1.58 Then
                    CrossCheck = False
                Else
                    ' Only an in-range reading is stored and remembered as the input scale for the
                    ' next entry.
                    datapoint.ri = CSng(t)
                    frmScalesCreate.inscale = inscales.ri
                End If
            Catch ex As Exception
                CrossCheck = False
            End Try
            If CrossCheck = False Then
                txtRI.Focus()
                txtRI.SelectAll()
            End If
        Else
            Try
                ' Brix must lie between 0 and 100 inclusive. Blank or non-numeric text throws and
                ' counts as a failure.
                Dim t As Double = txtBrix.Text
                If t < 0 Or t > 100 Then
                    CrossCheck = False
                Else
                    datapoint.brix = CSng(t)
                    frmScalesCreate.inscale = inscales.brix
                End If
            Catch ex As Exception
                CrossCheck = False
            End Try
            If CrossCheck = False Then
                txtBrix.Focus()
                txtBrix.SelectAll()
            End If
        End If

        'Read & check the Actual texbox
        If CrossCheck = True Then
            Try
                ' Actual has no range check. By this point the RI or Brix value and inscale are
                ' already stored, even if Actual fails.
                datapoint.actual = CSng(txtActual.Text)
            Catch ex As Exception
                CrossCheck = False
            End Try
            If CrossCheck = False Then
                txtActual.Focus()
                txtActual.SelectAll()
            End If
        End If

        'If everything is OK, return a DialogResult of OK
        If CrossCheck = True Then
            ' butOK has no DialogResult of its own, so the dialog closes only when every check
            ' passes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtRIorBrix_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRI.KeyPress, txtBrix.KeyPress
        'When a user presses Enter in the RI or Brix textbox, focus goes to the Actual textbox.
        If e.KeyChar = vbCr Then
            txtActual.Focus()
            txtActual.SelectAll()
        End If
    End Sub

    Private Sub txtActual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtActual.KeyPress
        'When a user presses Enter in the Actual textbox, a click of the OK button results.
        If e.KeyChar = vbCr Then
            ' The OK handler does not use its arguments, so passing Nothing is enough.
            butOK_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub radbutRI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbutRI.CheckedChanged
        ActiveControl = txtRI
    End Sub

    Private Sub radbutBrix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbutBrix.CheckedChanged
        ActiveControl = txtBrix
    End Sub

End Class
