''' <summary>One test a job of the main window and the About box, through the program's own code.</summary>
Public Class JobTests

    ''' <summary>
    ''' Checks that the program's entry point lies in frmCC and that a newly shown window has its
    ''' title, status text and two top menus. MenuItem6 (save) and MenuItem7 (save as) stay off
    ''' because nothing has been calculated yet.
    ''' </summary>
    <Fact>
    Sub J1_StartsOnTheMainWindowWithSaveDisabled()
        Assert.Equal(GetType(frmCC), Reflection.Assembly.GetAssembly(GetType(frmCC)).EntryPoint.DeclaringType)
        ' Ui.Run runs window work on its own STA thread under en-GB culture, so the pound signs
        ' and dd/mm/yyyy dates come out as asserted.
        Ui.Run(
            Sub()
                Using form As New frmCC
                    form.Show()
                    Assert.Equal("Credit Card Checker", form.Text)
                    ' Only the top-level menu texts are compared, in order; their sub-items are
                    ' not checked.
                    Assert.Equal({"File", "Help"}, form.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
                    Assert.Equal("Credit Card Checker", form.oStatus.Panels(0).Text)
                    Assert.False(form.MenuItem6.Enabled)
                    Assert.False(form.MenuItem7.Enabled)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J2_FieldsShowAHintWhileTheyHaveFocus()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    Dim fields As Control() = {form.txtDescription, form.txtInterest, form.txtMinimumPercentage, form.txtMinimumAmount,
                        form.txtCurrentOSAmount, form.DTPPaymentDate, form.rbFuturePaymentsYes, form.rbFuturePaymentsNo,
                        form.rbCalcMinimumPayment, form.rbCalcFixedPayment, form.txtMaximumAmount}
                    ' Each input must put a non-empty hint in the first status panel while it is
                    ' active. Moving to the calculate button must empty the panel again, or the
                    ' next field's check would pass on a leftover hint.
                    For Each field As Control In fields
                        ' Setting ActiveControl moves the focus, and the focus change is what
                        ' switches the hint on and off here.
                        form.ActiveControl = field
                        Assert.NotEqual("", form.oStatus.Panels(0).Text)
                        form.ActiveControl = form.btnCalculate
                        Assert.Equal("", form.oStatus.Panels(0).Text)
                    Next
                    form.ActiveControl = form.DTPPaymentDate
                    ' The date picker's hint is pinned word for word because it names the
                    ' dd/mm/yyyy order that the en-GB culture reads.
                    Assert.Equal("Enter the next payment due date in the format dd/mm/yyyy", form.oStatus.Panels(0).Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J3_CalculatesOnMinimumPayments()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    ' NewForm sets 1000 owed at 18% a year, 3% or at least 25. In month one, 1000
                    ' × 18 / 12 / 100 = 15 interest. The larger of 30 and 25 is paid, so 15 goes
                    ' to capital and 985 is left. The schedule ends after 59 rows at £0.00.
                    form.btnCalculate.PerformClick()
                    ' Two headings read "Payment": the first column holds the row number and the
                    ' second holds the amount paid.
                    Assert.Equal({"Payment", "Payment", "Interest", "Capital Reduction", "Remaining Amount", "Payment Date"},
                                 form.lstBreakdown.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                    Assert.Equal(59, form.lstBreakdown.Items.Count)
                    Assert.Equal({"1", "£30.00", "£15.00", "£15.00", "£985.00", "15/01/2027"}, Cells(form.lstBreakdown.Items(0)))
                    Assert.Equal("£0.00", form.lstBreakdown.Items(58).SubItems(4).Text)
                    Assert.Equal("59", form.lblValueNoOfPayments.Text)
                    Assert.Equal("£1,000.00", form.lblValueCapitalPaid.Text)
                    ' The breakdown and export lists hold one entry for each row, and a successful
                    ' calculation turns on both save items.
                    Assert.Equal(59, form.aBreakdownArray.Count)
                    Assert.Equal(59, form.aExportArray.Count)
                    Assert.True(form.MenuItem6.Enabled)
                    Assert.True(form.MenuItem7.Enabled)
                    ' 1% of 5000 is 50, below the month's interest of 75, so the balance would only grow.
                    form.txtMinimumPercentage.Text = "0.01"
                    form.txtCurrentOSAmount.Text = "5000"
                    ' Ui.Answer fails unless a message box opens, and this box must mention
                    ' interest. The list is emptied instead of keeping the earlier schedule.
                    Ui.Answer(AddressOf form.btnCalculate.PerformClick, Sub(box) Assert.Contains("interest", Ui.MessageOf(box)))
                    Assert.Equal(0, form.lstBreakdown.Items.Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J4_CalculatesOnFixedPayments()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    ' Choosing fixed payments shows the maximum-amount box. It is hidden again at
                    ' the end, when minimum payments are picked.
                    form.rbCalcFixedPayment.Checked = True
                    Assert.True(form.txtMaximumAmount.Visible)
                    form.txtMaximumAmount.Text = "50"
                    form.btnCalculate.PerformClick()
                    ' Paying a fixed 50: interest is 15, capital is 35 and 965 is left.
                    Assert.Equal({"1", "£50.00", "£15.00", "£35.00", "£965.00", "15/01/2027"}, Cells(form.lstBreakdown.Items(0)))
                    Assert.Equal("£1,000.00", form.lblValueCapitalPaid.Text)
                    Assert.Equal(form.lstBreakdown.Items.Count, form.aExportArray.Count)
                    ' "0.01" is read as 1%. 1% of 1000 is 10 and the fixed amount is also 10, so
                    ' 10 is paid against 15 of interest and the calculation is refused.
                    form.txtMinimumPercentage.Text = "0.01"
                    form.txtMaximumAmount.Text = "10"
                    Ui.Answer(AddressOf form.btnCalculate.PerformClick, Sub(box) Assert.Contains("interest", Ui.MessageOf(box)))
                    Assert.Equal(0, form.lstBreakdown.Items.Count)
                    form.txtMaximumAmount.Text = ""
                    ' An empty fixed amount counts as missing input and gets the same opening text
                    ' as the incomplete-input message.
                    Ui.Answer(AddressOf form.btnCalculate.PerformClick, Sub(box) Assert.StartsWith("You need to supply", Ui.MessageOf(box)))
                    form.rbCalcMinimumPayment.Checked = True
                    Assert.False(form.txtMaximumAmount.Visible)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J5_ShowsOrLeavesOutFuturePaymentDates()
        Dim file As String = Ui.TempFile("nodates.csv")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    ' With future dates off, the date cell is empty in every row and in the
                    ' export, where each line ends with a bare comma. The header plus 59 rows
                    ' gives 60 lines, and amounts are written without pound signs or decimals.
                    form.rbFuturePaymentsNo.Checked = True
                    form.btnCalculate.PerformClick()
                    Assert.Equal(59, form.lstBreakdown.Items.Count)
                    Assert.All(form.lstBreakdown.Items.Cast(Of ListViewItem), Sub(row) Assert.Equal("", row.SubItems(5).Text))
                    Assert.Equal("£1,000.00", form.lblValueCapitalPaid.Text)
                    Ui.AnswerFile(AddressOf form.btnExport.PerformClick, file)
                    Assert.Equal(60, IO.File.ReadAllLines(file).Length)
                    Assert.Equal("1,30,15,15,985,", IO.File.ReadAllLines(file)(1))
                    ' Turning dates back on and recalculating shows them again. The 59th payment
                    ' falls 58 months after 15/01/2027, on 15/11/2031.
                    form.rbFuturePaymentsYes.Checked = True
                    form.btnCalculate.PerformClick()
                    Assert.Equal("15/01/2027", form.lstBreakdown.Items(0).SubItems(5).Text)
                    Assert.Equal("15/11/2031", form.lstBreakdown.Items(58).SubItems(5).Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J6_RefusesIncompleteInput()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    ' A first good calculation turns the save items on, so the refusals below can
                    ' be seen turning MenuItem6 off again.
                    form.btnCalculate.PerformClick()
                    form.txtMinimumAmount.Text = ""
                    ' Calculate, save and save as each show the same Information box while the
                    ' minimum amount is empty.
                    For Each start As Action In {CType(AddressOf form.btnCalculate.PerformClick, Action), AddressOf form.MenuItem6.PerformClick, AddressOf form.MenuItem7.PerformClick}
                        Ui.Answer(start, Sub(box)
                                             Assert.Equal("Information", box.Text)
                                             Assert.StartsWith("You need to supply a minimum about of information before we can calculate your payments.", Ui.MessageOf(box))
                                         End Sub)
                        Assert.False(form.MenuItem6.Enabled)
                    Next
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J7_PrintsTheScheduleInAPreview()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    form.txtDescription.Text = "Gold card"
                    form.btnCalculate.PerformClick()
                    Ui.Answer(AddressOf form.btnPrint.PerformClick,
                        Sub(preview)
                            ' The preview's document is read late-bound, so its members are
                            ' reached by name. Assert.Same then shows the report prints the very
                            ' list held in aBreakdownArray.
                            Dim report As Object = CType(preview, PrintPreviewDialog).Document
                            Assert.Equal("Credit Card Breakdown Report for Gold card (based on Minimum Payments)", report.Title)
                            Assert.Equal("Confidential", report.SubTitleRight)
                            Assert.Same(form.aBreakdownArray, report.DataSource)
                            ' A PreviewPrintController records pages without a printer. The title
                            ' block plus 59 rows spill onto a second page.
                            Dim pages As New Drawing.Printing.PreviewPrintController
                            report.PrintController = pages
                            report.Print()
                            Assert.Equal(2, pages.GetPreviewPageInfo().Length)
                        End Sub)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J8_ExportsTheScheduleAsCsv()
        Dim file As String = Ui.TempFile("schedule.csv")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    form.btnCalculate.PerformClick()
                    Ui.AnswerFile(AddressOf form.btnExport.PerformClick, file)
                End Using
            End Sub)
        ' The file is read after Ui.Run has returned. Unlike the list, the exported date cell
        ' holds the full date and time in en-GB form.
        Dim lines As String() = IO.File.ReadAllLines(file)
        Assert.Equal(60, lines.Length)
        Assert.Equal("Payment,Payment,Interest,Capital Reduction,Remaining Amount,Payment Date", lines(0))
        Assert.Equal("1,30,15,15,985,15/01/2027 00:00:00", lines(1))
    End Sub

    <Fact>
    Sub J9_NewClearsTheDetails()
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    form.txtDescription.Text = "Gold card"
                    form.btnCalculate.PerformClick()
                    ' MenuItem3 empties all six text boxes, the breakdown list and the summary
                    ' labels.
                    form.MenuItem3.PerformClick()
                    For Each box As TextBox In {form.txtDescription, form.txtInterest, form.txtMinimumPercentage, form.txtMinimumAmount, form.txtCurrentOSAmount, form.txtMaximumAmount}
                        Assert.Equal("", box.Text)
                    Next
                    Assert.Equal(0, form.lstBreakdown.Items.Count)
                    Assert.Equal("", form.lblValueNoOfPayments.Text)
                    Assert.Equal("", form.lblValueTotalPaid.Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J10_OpensSavedDetailsAndReportsAMalformedFile()
        Dim good As String = Ui.TempFile("card.xml")
        ' The sample stores the date as dd/mm text, so under en-GB it opens as 3 April 2027.
        ' MinimumPayments False selects fixed payments, and 40 fills the maximum-amount box.
        IO.File.WriteAllText(good, "<?xml version=""1.0""?><!--This is a sample file--><CCDetail><Description>Gold card</Description><APR>18.9</APR>" &
            "<MinimumPercentage>2</MinimumPercentage><MinimumPayment>5</MinimumPayment><OutstandingAmount>750</OutstandingAmount>" &
            "<NextDueDate>03/04/2027 00:00:00</NextDueDate><ShowPaymentDates>True</ShowPaymentDates><MinimumPayments>False</MinimumPayments>" &
            "<FixedMonthlyPayment>40</FixedMonthlyPayment><SkipDecemberPayments>True</SkipDecemberPayments></CCDetail>")
        Dim bad As String = Ui.TempFile("bad.xml")
        IO.File.WriteAllText(bad, "<CCDetail>" & vbLf & "<APR>18</CCDetail>")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    ' Opening through the menu adds the file's path to the window title.
                    Ui.AnswerFile(AddressOf form.MenuItem4.PerformClick, good)
                    Assert.Equal("Credit Card Checker - " & good, form.Text)
                    Assert.Equal({"Gold card", "18.9", "2", "5", "750", "40"},
                                 {form.txtDescription.Text, form.txtInterest.Text, form.txtMinimumPercentage.Text, form.txtMinimumAmount.Text, form.txtCurrentOSAmount.Text, form.txtMaximumAmount.Text})
                    Assert.Equal(New Date(2027, 4, 3), form.DTPPaymentDate.Value)
                    Assert.True(form.rbCalcFixedPayment.Checked)
                    Assert.True(form.rbSkipDecemberYes.Checked)

                    ' LoadDetails is called directly with the path. After the failure the title
                    ' drops the path and strExistingFile is cleared, so a later save has no
                    ' current file.
                    Ui.Answer(Sub() form.LoadDetails(bad), Sub(box) Assert.Contains("(2, ", Ui.MessageOf(box)))
                    Assert.Equal("Credit Card Checker", form.Text)
                    Assert.Equal("", form.strExistingFile)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub J11_SavesAsksForANameOnlyWhenNoneIsCurrent()
        Dim first As String = Ui.TempFile("first.xml")
        Dim second As String = Ui.TempFile("second.xml")
        Ui.Run(
            Sub()
                Using form As frmCC = Ui.NewForm()
                    form.txtDescription.Text = "Gold card"
                    form.btnCalculate.PerformClick()
                    ' The first save has no current file, so it opens a dialog. The second save
                    ' runs without Ui.Answer, so it must write straight to first.xml, which ends
                    ' up holding "Silver card".
                    Ui.AnswerFile(AddressOf form.MenuItem6.PerformClick, first)
                    form.txtDescription.Text = "Silver card"
                    form.MenuItem6.PerformClick()
                    ' Save as asks for a name even though a file is current, and it makes the new
                    ' path current.
                    Ui.AnswerFile(AddressOf form.MenuItem7.PerformClick, second)
                    Assert.Equal("Credit Card Checker - " & second, form.Text)
                End Using
            End Sub)
        Dim saved As XElement = XElement.Load(first)
        Assert.Equal("CCDetail", saved.Name.LocalName)
        ' Elements are compared in order, so the saved element order is fixed.
        Assert.Equal({"Description", "APR", "MinimumPercentage", "MinimumPayment", "OutstandingAmount", "NextDueDate", "ShowPaymentDates", "MinimumPayments", "FixedMonthlyPayment", "SkipDecemberPayments"},
                     saved.Elements().Select(Function(e) e.Name.LocalName))
        ' With minimum payments chosen and the maximum box empty, FixedMonthlyPayment is saved as
        ' "0". The date and skip-December values are left out of this comparison.
        Assert.Equal({"Silver card", "18", "3", "25", "1000", "True", "True", "0"},
                     {saved.<Description>.Value, saved.<APR>.Value, saved.<MinimumPercentage>.Value, saved.<MinimumPayment>.Value,
                      saved.<OutstandingAmount>.Value, saved.<ShowPaymentDates>.Value, saved.<MinimumPayments>.Value, saved.<FixedMonthlyPayment>.Value})
        Assert.Equal("Silver card", XElement.Load(second).<Description>.Value)
    End Sub

    <Fact>
    Sub J13_TheHelpFileShipsBesideTheProgram()
        Dim helpFile As String = Nothing
        Ui.Run(
            Sub()
                Using form As New frmCC
                    ' HelpNamespace is resolved against the program's base folder, and the
                    ' window's help keyword is "Overview".
                    helpFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, form.myHelp.HelpNamespace)
                    Assert.Equal("Overview", form.myHelp.GetHelpKeyword(form))
                End Using
            End Sub)
        ' The bytes are read as ASCII only to find the leading ITSF mark and the names of the
        ' contents and overview pages inside the help file.
        Dim content As String = Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(helpFile))
        Assert.StartsWith("ITSF", content)
        Assert.Contains("/toc.hhc", content)
        Assert.Contains("/overview.htm", content)
    End Sub

    <Fact>
    Sub J14_AboutOpensAndOkClosesIt()
        Ui.Run(
            Sub()
                Using form As New frmCC
                    form.Show()
                    ' The About item opens frmAbout modally. Its close button hides it, which
                    ' leaves Ui.Answer nothing to close.
                    Ui.Answer(AddressOf form.MenuItem12.PerformClick,
                        Sub(dialog)
                            Dim about As frmAbout = Assert.IsType(Of frmAbout)(dialog)
                            about.btnClose.PerformClick()
                            Assert.False(about.Visible)
                        End Sub)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Returns each cell's text in column order. SubItems(0) is the item's own text, so the row
    ''' number comes first.
    ''' </summary>
    Private Shared Function Cells(ByVal row As ListViewItem) As String()
        Return row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray()
    End Function
End Class
