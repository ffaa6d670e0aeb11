''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Sub PaymentsFollowTheLargerOfPercentageAndAmount()
        Ui.Run(
            Sub()
                ' Owing 500, 3% gives 15, which is under the 25 minimum.
                Using form As frmCC = Ui.NewForm("500")
                    ' 3% of 500 is 15, below the minimum of 25, so 25 is paid.
                    form.btnCalculate.PerformClick()
                    Assert.Equal("£25.00", form.lstBreakdown.Items(0).SubItems(1).Text)
                    ' The last month pays the balance and its interest, leaving exactly nothing.
                    Dim last As ListViewItem = form.lstBreakdown.Items(form.lstBreakdown.Items.Count - 1)
                    Assert.Equal("£0.00", last.SubItems(4).Text)
                    Assert.Equal("£500.00", form.lblValueCapitalPaid.Text)
                    ' Rates of 1 or less are read as fractions, so 0.18 and 0.03 work as 18 and 3.
                    Dim schedule As String() = form.lstBreakdown.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(4).Text).ToArray()
                    form.txtInterest.Text = "0.18"
                    form.txtMinimumPercentage.Text = "0.03"
                    form.btnCalculate.PerformClick()
                    ' Identical remaining amounts show that 0.18 and 0.03 give the same schedule
                    ' as 18 and 3.
                    Assert.Equal(schedule, form.lstBreakdown.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(4).Text))
                    ' Recalculating rebuilds the columns instead of adding six more each time.
                    Assert.Equal(6, form.lstBreakdown.Columns.Count)

                    ' On fixed payments 3% of 5000 is 150, above the fixed 100, so 150 is paid.
                    form.txtCurrentOSAmount.Text = "5000"
                    form.rbCalcFixedPayment.Checked = True
                    form.txtMaximumAmount.Text = "100"
                    form.btnCalculate.PerformClick()
                    ' The larger-of rule also holds on fixed payments, and the last row still
                    ' reaches exactly zero.
                    Assert.Equal("£150.00", form.lstBreakdown.Items(0).SubItems(1).Text)
                    Assert.Equal("£0.00", form.lstBreakdown.Items(form.lstBreakdown.Items.Count - 1).SubItems(4).Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub EachRequiredFieldMustBeAtLeastOnePenny()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    For Each field As TextBox In {form.txtInterest, form.txtMinimumPercentage, form.txtMinimumAmount, form.txtCurrentOSAmount}
                        Dim kept As String = field.Text
                        ' Empty text, an amount below a penny, non-numeric text and a percent sign
                        ' are each refused with an Information box.
                        For Each refused As String In {"", "0.009", "abc", "5%"}
                            field.Text = refused
                            Ui.Answer(AddressOf form.btnCalculate.PerformClick, Sub(box) Assert.Equal("Information", box.Text))
                        Next
                        ' 0.01 is accepted, and the successful calculation turns on save. The
                        ' field then gets its old text back, so the next field is tested alone.
                        field.Text = "0.01"
                        form.btnCalculate.PerformClick()
                        Assert.True(form.MenuItem6.Enabled)
                        field.Text = kept
                    Next
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub CancellingSaveAsWritesNothingAndClearsTheName()
        Dim file As String = Ui.TempFile("kept.xml")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    Ui.AnswerFile(AddressOf form.MenuItem7.PerformClick, file)
                    Assert.Equal("Credit Card Checker - " & file, form.Text)
                    ' The answer does nothing, so Ui.Answer closes the dialog, which cancels it.
                    Ui.Answer(AddressOf form.MenuItem7.PerformClick, Sub(dialog) Exit Sub)
                    Assert.Equal("Credit Card Checker", form.Text)
                    Assert.Equal("", form.strExistingFile)
                End Using
            End Sub)
        ' TempFile gives each test a fresh folder, so a single file there means the cancelled save
        ' wrote nothing.
        Assert.Single(Directory.GetFiles(Path.GetDirectoryName(file)))
    End Sub

    <Fact>
    Sub SavedDetailsOpenAsTheyWereSaved()
        Dim file As String = Ui.TempFile("roundtrip.xml")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    form.txtDescription.Text = "Gold card"
                    form.rbCalcFixedPayment.Checked = True
                    form.txtMaximumAmount.Text = "60"
                    form.rbSkipDecemberNo.Checked = True
                    Ui.AnswerFile(AddressOf form.MenuItem7.PerformClick, file)
                End Using
                ' A second window opens the file the first window saved, so only what was written
                ' carries over.
                Using form As New frmCC
                    form.Show()
                    form.LoadDetails(file)
                    Assert.Equal({"Gold card", "18", "3", "25", "1000", "60"},
                                 {form.txtDescription.Text, form.txtInterest.Text, form.txtMinimumPercentage.Text, form.txtMinimumAmount.Text, form.txtCurrentOSAmount.Text, form.txtMaximumAmount.Text})
                    ' Only the date part is compared, so any time of day the picker holds does not
                    ' matter.
                    Assert.Equal(New Date(2027, 1, 15), form.DTPPaymentDate.Value.Date)
                    Assert.True(form.rbCalcFixedPayment.Checked)
                    Assert.True(form.rbSkipDecemberNo.Checked)
                End Using
            End Sub)
    End Sub
End Class
