''' <summary>
''' Tests the scale list and scale edit dialogs that the high accuracy tab's scale button opens.
''' Each test starts the main form from the default settings and scale table, then queues dialog
''' actions in the order the handler shows the dialogs: first the list, then one edit dialog for
''' each Add or Edit pressed inside it. Only then is the button clicked, so that Ui's watcher can
''' answer each dialog as it appears. The checks run afterwards against the collected message texts,
''' the form's labels and rows, and the scale arrays in Publics.
''' </summary>
Public Class ScalesTests

    ''' <summary>
    ''' Fills every field of an edit dialog and presses OK. Only the name and the maximum vary, so
    ''' each scale gets the terms -100 and 1000, the range 0 to the maximum and the RI limits 1.33
    ''' to 1.5.
    ''' </summary>
    Private Sub FillScale(ByVal d As frmScalesEdit, ByVal name As String, ByVal maximum As String)
        d.txtName.Text = name
        d.comboFormat.Text = "0.0"
        d.txtA.Text = "-100"
        d.txtB.Text = "1000"
        d.txtMin.Text = "0"
        d.txtMax.Text = maximum
        d.txtRImin.Text = "1.33"
        d.txtRImax.Text = "1.5"
        d.butOK.PerformClick()
    End Sub

    <Fact>
    Public Sub ChoosingAScaleChangesTheScaleLabelsAndBlanksTheScaleColumn()
        Dim main As frmMain = StartMain()
        ' A reading is entered first so that the high table has a row whose scale column the scale
        ' change can blank.
        Enter(main.txtHighMelviza, "20")
        OnDialog(Of frmScales)(Sub(d)
                                   d.listboxScales.SelectedItem = "Brix"
                                   d.butClose.PerformClick()
                               End Sub)

        Run(Sub() main.butHighUDS.PerformClick())

        Assert.Equal("Brix", main.labDirectUDS.Text)
        Assert.Equal("Brix", main.labHighUDS.Text)
        Assert.Equal("", main.listviewHigh.Items(0).SubItems(4).Text)
        ' With Brix chosen, the entered value fills the scale column, and the first column is
        ' expected to read 19.999.
        Enter(main.txtHighUDS, "75.16")
        Assert.Equal({"19.999", "75.16"}, {main.listviewHigh.Items(0).SubItems(1).Text.Trim(), main.listviewHigh.Items(0).SubItems(4).Text.Trim()})
    End Sub

    <Fact>
    Public Sub AddEditAndDeleteStoreTheScalesThatTheNextStartReadsBack()
        Dim main As frmMain = StartMain()
        Dim listed As String() = Nothing
        OnDialog(Of frmScales)(Sub(d)
                                   ' Each Add opens an edit dialog at once, so the first two
                                   ' queued edit actions create Alpha and then Beta.
                                   d.butAdd.PerformClick()
                                   d.butAdd.PerformClick()
                                   d.listboxScales.SelectedItem = "Alpha"
                                   d.butDelete.PerformClick()
                                   d.listboxScales.SelectedItem = "Brix"
                                   ' Brix is a standard scale, so this delete is refused with the
                                   ' message checked below.
                                   d.butDelete.PerformClick()
                                   d.listboxScales.SelectedItem = "Beta"
                                   ' Edit opens the third edit dialog, which renames Beta to Gamma
                                   ' and changes only its second term.
                                   d.butEdit.PerformClick()
                                   listed = d.listboxScales.Items.Cast(Of String).ToArray()
                                   ' The selection left when the list closes becomes the high
                                   ' tab's scale, which is why Gamma is shown after the restart.
                                   d.listboxScales.SelectedItem = "Gamma"
                                   d.butClose.PerformClick()
                               End Sub)
        OnDialog(Of frmScalesEdit)(Sub(d) FillScale(d, "Alpha", "10"))
        OnDialog(Of frmScalesEdit)(Sub(d) FillScale(d, "Beta", "100"))
        OnDialog(Of frmScalesEdit)(Sub(d)
                                       d.txtName.Text = "Gamma"
                                       d.txtB.Text = "2000"
                                       d.butOK.PerformClick()
                                   End Sub)

        Run(Sub() main.butHighUDS.PerformClick())

        ' Deleting Alpha showed no message box, so the refusal is the only message of the run.
        Assert.Equal({"This scale cannot be deleted as it is a standard scale."}, Messages)
        Assert.Equal({"Brix", "Gamma", "Refractive Index"}, listed)
        ' Restart does not copy the scale table again, so the scales read back are those that the
        ' dialogs wrote.
        main = Restart()
        Assert.Equal(3, Publics.UDSAvailable)
        Assert.Equal("Gamma", main.labHighUDS.Text)
        Assert.Equal({"Gamma", "0", "0.0"}, {Publics.UDSName(2), CStr(Publics.UDSStandard(2)), Publics.UDSFormat(2)})
        ' Gamma keeps Beta's first term, range, format and RI limits; only the second term is now
        ' 2000.
        Assert.Equal({-100.0!, 2000.0!, 0.0!, 100.0!, 1.33!, 1.5!}, {Publics.UDSTerm(2, 0), Publics.UDSTerm(2, 1), Publics.UDSMin(2), Publics.UDSMax(2), Publics.UDSRImin(2), Publics.UDSRImax(2)})
        Enter(main.txtHighUDS, "50")
        Assert.Equal("1.40500", main.listviewHigh.Items(0).SubItems(3).Text.Trim())
    End Sub

    <Fact>
    Public Sub TheScaleDialogRefusesBadNamesAndNumbersAndCancelChangesNothing()
        Dim main As frmMain = StartMain()
        Dim focused As Control = Nothing
        OnDialog(Of frmScales)(Sub(d)
                                   ' Add and then Edit on Brix each open an edit dialog, which the
                                   ' next two queued actions answer in that order.
                                   d.butAdd.PerformClick()
                                   d.listboxScales.SelectedItem = "Brix"
                                   d.butEdit.PerformClick()
                                   d.listboxScales.SelectedItem = "Brix"
                                   d.butClose.PerformClick()
                               End Sub)
        OnDialog(Of frmScalesEdit)(Sub(d)
                                       ' The first three OKs each show one message and leave the
                                       ' dialog open: an empty name, a name containing ';', and
                                       ' the name of an existing scale.
                                       d.butOK.PerformClick()
                                       d.txtName.Text = "Oe;chsle"
                                       d.butOK.PerformClick()
                                       d.txtName.Text = "Brix"
                                       d.butOK.PerformClick()
                                       d.txtName.Text = "Oechsle"
                                       d.txtMax.Text = "x"
                                       ' A maximum that is not a number shows no message and moves
                                       ' the focus to the maximum box; Cancel then adds nothing.
                                       d.butOK.PerformClick()
                                       focused = d.ActiveControl
                                       d.butCancel.PerformClick()
                                   End Sub)
        OnDialog(Of frmScalesEdit)(Sub(d)
                                       ' The second edit dialog edits Brix, so only its maximum
                                       ' changes, to 90, and the count stays 2.
                                       d.txtMax.Text = "90"
                                       d.butOK.PerformClick()
                                   End Sub)

        Run(Sub() main.butHighUDS.PerformClick())

        Assert.Equal({"Enter a scale name.", "Ensure that the scale name does not contain either ',' or ';' characters.", "There is already a user defined scale using the name Brix."}, Messages)
        Assert.Same(melvavo.My.MyProject.Forms.frmScalesEdit.txtMax, focused)
        Assert.Equal(2, Publics.UDSAvailable)
        Assert.Equal({"Brix", "90"}, {Publics.UDSName(1), CStr(Publics.UDSMax(1))})
    End Sub

End Class
