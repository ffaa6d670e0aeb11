Imports vbReport

Public Class frmCC

    ''' <summary>
    ''' Setup must run after InitializeComponent because it uses the menu items and panels created
    ''' there.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Setup()
    End Sub

#Region "   Fields and properties"
    ''' <summary>
    ''' These hold one PaymentDetail per row with the figures already formatted as currency, for
    ''' printing.
    ''' </summary>
    Public aBreakdownArray As ArrayList = New ArrayList        'holds reports payment detail
    ''' <summary>
    ''' These hold one RawPaymentDetail per row with unformatted Doubles for the CSV export, in the
    ''' same row order as aBreakdownArray. Both lists are cleared and rebuilt on every calculation.
    ''' </summary>
    Public aExportArray As ArrayList = New ArrayList           'holds raw payment detail
    ''' <summary>
    ''' UpdateMenu reads this flag to enable or disable Save and Save As.
    ''' </summary>
    Public bolCanSave As Boolean                               'flag denoting that we can save/print
    ''' <summary>
    ''' An empty string means no file is open, so the next Save asks for a name.
    ''' </summary>
    Public strExistingFile As String                           'name of our current file
#End Region

    ''' <summary>
    ''' Each Enter handler shows a hint in the first status bar panel, and the matching Leave
    ''' handler clears it. A hint shows only while its control has focus.
    ''' </summary>
    Private Sub txtDescription_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.Enter
        Call ShowStatusMessage("Enter a description to identify this credit card.")
    End Sub

    Private Sub txtDescription_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtCurrentOSAmount_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrentOSAmount.Enter
        Call ShowStatusMessage("Enter the amount currently outstanding on your credit card.")
    End Sub

    Private Sub txtCurrentOSAmount_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrentOSAmount.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtInterest_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterest.Enter
        Call ShowStatusMessage("Enter the Annual Percentage Rate. (Usually found on your statement under the heading 'APR'.)")
    End Sub

    Private Sub txtInterest_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterest.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtMinimumPercentage_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinimumPercentage.Enter
        Call ShowStatusMessage("Enter the minimum percentage of the outstanding amount you must pay.")
    End Sub

    Private Sub txtMinimumPercentage_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinimumPercentage.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtMaximumAmount_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaximumAmount.Enter
        Call ShowStatusMessage("Enter the fixed amount you want to pay per month.")
    End Sub

    Private Sub txtMaximumAmount_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaximumAmount.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtMinimumAmount_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinimumAmount.Enter
        Call ShowStatusMessage("Enter the minimum amount payable if the percentage of the oustanding amount is less.")
    End Sub

    Private Sub txtMinimumAmount_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinimumAmount.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub txtPaymentDate_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPPaymentDate.Enter
        Call ShowStatusMessage("Enter the next payment due date in the format dd/mm/yyyy")
    End Sub

    Private Sub txtPaymentDate_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPPaymentDate.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub rbFuturePaymentsY_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFuturePaymentsYes.Enter
        Call ShowStatusMessage("Show approximate next payment dates.")
    End Sub

    Private Sub rbFuturePaymentsY_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFuturePaymentsYes.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub rbFuturePaymentsN_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFuturePaymentsNo.Enter
        Call ShowStatusMessage("Show approximate next payment dates.")
    End Sub

    Private Sub rbFuturePaymentsN_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFuturePaymentsNo.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub rbCalcMinimumPayment_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcMinimumPayment.Enter
        Call ShowStatusMessage("Show payments based on minimum monthly payments or fixed monthly payments.")
    End Sub

    Private Sub rbCalcMinimumPayment_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcMinimumPayment.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub rbCalcFixedPayment_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcFixedPayment.Enter
        Call ShowStatusMessage("Show payments based on minimum monthly payments or fixed monthly payments.")
    End Sub

    Private Sub rbCalcFixedPayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcFixedPayment.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub pnlSkipDecember_TextEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSkipDecember.Enter
        Call ShowStatusMessage("Some cards allow you to skip December payments. Choose Yes if you want to take advantage of this.")
    End Sub

    Private Sub pnlSkipDecember_TextLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSkipDecember.Leave
        Call ShowStatusMessage("")
    End Sub

    Private Sub CalculateMinimumPayments()
        Dim bolFirstTime As Boolean = True                          'determines if this is the first time through the loop.

        Dim decInterestTotal As Decimal                             'running total for interest paid
        Dim decPayment As Decimal                                   'the current calculated payment
        Dim decMinimumAmount As Decimal                             'the minimum amount that can be paid on a monthly basis
        Dim decMinimumPercentage As Decimal                         'the minimum percentage of the Outstanding amount that can be paid on a monthly basis
        Dim decCurrentOSAmount As Decimal                           'the current outstanding amount on the card
        Dim decInterest As Decimal                                  'the Annual Interest Rate (as a decimal)
        Dim decInterestThisMonth As Decimal                         'the amount of interest to be paid this month
        Dim decCapitalThisMonth As Decimal                          'the amount of reduction made this month
        Dim decRunningBalance As Decimal                            'the balance left to be repaid
        Dim dtPayDate As Date                                       'payment date
        Dim intTotalPayments As Integer                             'number of payments
        Dim intMonthCount As Integer                                'counts number of months passing
        Dim strPayDate As String                                    'payment date in string format.
        Dim lviDetail As ListViewItem                               'Temp loading holder
        Dim pd As PaymentDetail                                     'Payment Detail object
        Dim rpd As RawPaymentDetail                                 'Raw Payment Detail object

        'set initial values and clear current details
        intMonthCount = 0
        aBreakdownArray.Clear()             'clear collection
        aExportArray.Clear()                'clear collection
        Call ResetListView()

        With Me
            'create columns necessary
            lstBreakdown.Columns.Add("Payment", 53, HorizontalAlignment.Right)
            ' The first column holds the payment number (the item's Text) and this one holds the
            ' amount. The subitems added below and the CSV fields in ExportToFile must follow this
            ' column order.
            lstBreakdown.Columns.Add("Payment", 53, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Interest", 60, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Capital Reduction", 100, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Remaining Amount", 120, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Payment Date", 120, HorizontalAlignment.Right)

            'get variables
            decInterest = CDec(.txtInterest.Text)                       'APR
            decMinimumAmount = CDec(.txtMinimumAmount.Text)             'monthly minimum in pounds
            ' A value above 1 is read as a percentage and one of 1 or less as a fraction. So 18
            ' becomes 0.18, but 1 stays 1 and means 100%.
            If decInterest > 1 Then
                decInterest = decInterest / 100                                           'convert to percentage
            End If
            If (.rbFuturePaymentsYes.Checked) Then
                ' When future dates are shown, this already clears bolFirstTime before the loop.
                ' The first-row branch below is then skipped, and row n is dated n - 1 months
                ' after the picker date, so row 1 takes the picker date.
                If (bolFirstTime) Then
                    dtPayDate = .DTPPaymentDate.Value                   'initial payment date
                    bolFirstTime = False
                End If
            End If
            ' This converts the annual rate to a monthly one. Example: 0.18 / 12 = 0.015.
            decInterest = decInterest / 12                              'monthly value
            decMinimumPercentage = CDec(.txtMinimumPercentage.Text)     'minimum monthly percentage
            ' The minimum percentage uses the same rule, so 3 becomes 0.03 and 0.03 is kept as it
            ' is.
            If decMinimumPercentage > 1 Then
                decMinimumPercentage = decMinimumPercentage / 100                                       'convert to percentage
                decMinimumPercentage = decMinimumPercentage * 1                                         'in case only whole numbers provided
            End If
            decCurrentOSAmount = CDec(.txtCurrentOSAmount.Text)         'outstanding amount on card
            decPayment = 0                                              'no payments made yet
            decInterestThisMonth = 0                                    'interest not yet calculated
            decCapitalThisMonth = 0                                     'capital not yet calculated
            decInterestTotal = 0                                        'no money has yet been paid off
            intTotalPayments = 0                                        'number of payments so far

            ' The loop stops once the balance is zero or below, or before the first row when the
            ' payment does not cover the month's interest. Each pass is one month and adds one
            ' row to the list view and to both ArrayLists.
            Do Until decCurrentOSAmount <= 0
                intMonthCount = intMonthCount + 1
                ' When the percentage would come to less than the minimum amount, the minimum
                ' amount is paid. Example: a balance of 500 at 3% gives 15, so a minimum of 25 is
                ' paid.
                If (decCurrentOSAmount * decMinimumPercentage) < decMinimumAmount Then
                    decPayment = decMinimumAmount
                    If decCurrentOSAmount < decPayment Then
                        ' On the last month the payment is the balance plus that month's interest,
                        ' so the capital equals the balance and it reaches exactly zero. Example:
                        ' a balance of 20 at 0.015 a month pays 20.30, of which 0.30 is interest
                        ' and 20.00 is capital.
                        decPayment = decCurrentOSAmount + (decInterest * decCurrentOSAmount)
                    End If
                Else
                    decPayment = decMinimumPercentage * decCurrentOSAmount
                End If
                ' Interest is charged on the balance before this month's payment is taken off.
                decInterestThisMonth = decInterest * decCurrentOSAmount
                ' The capital part is what is left of the payment after interest. Only this part
                ' reduces the balance.
                decCapitalThisMonth = decPayment - decInterestThisMonth         'get reduction
                If decCapitalThisMonth <= 0 Then Call ShowNoRepaymentMsg() : Exit Do 'the balance would never fall
                decCurrentOSAmount = decCurrentOSAmount - decCapitalThisMonth   'deduct from amount outstanding
                ' decRunningBalance adds up the capital paid, not what is still owed. It starts at
                ' zero as an unassigned Decimal, so it ends equal to the starting balance minus
                ' the final balance.
                decRunningBalance = decRunningBalance + decCapitalThisMonth     'running total of reductions
                decInterestTotal = decInterestTotal + decInterestThisMonth      'running total of interest
                If (.rbFuturePaymentsYes.Checked) Then                          'dealing with future payment dates?
                    If (bolFirstTime) Then
                        strPayDate = Format(.DTPPaymentDate.Value, "Short Date")    'date from dtp
                        bolFirstTime = False
                    Else
                        ' Each date is counted from the picker date, not from the previous row. A
                        ' month-end day cut short in one month does not carry into later months.
                        strPayDate = Format(AddMonths(.DTPPaymentDate.Value, intMonthCount - 1), "Short Date") 'date from variable
                    End If
                End If
                intTotalPayments = intTotalPayments + 1                     'add to total payments

                'on screen
                lviDetail = New ListViewItem
                With lviDetail
                    .Text = intTotalPayments.ToString           'payment number
                    .SubItems.Add(Format(decPayment, "C"))      'total payment made
                    .SubItems.Add(Format(decInterestThisMonth, "C"))        'interest paid this month
                    .SubItems.Add(Format(decCapitalThisMonth, "C"))         'reduction this month
                    .SubItems.Add(Format(decCurrentOSAmount, "C"))         'remaining balance
                    .SubItems.Add(strPayDate)                   'payment date
                End With
                .lstBreakdown.Items.Add(lviDetail)             'add to listview control

                'arraylist
                pd = New PaymentDetail(Format(decCurrentOSAmount, "C"), intTotalPayments.ToString, _
                    Format(decPayment, "C"), Format(decCapitalThisMonth, "C"), Format(decInterestThisMonth, "C"), strPayDate)
                aBreakdownArray.Add(pd)                     'add object to arraylist
                ' Values are stored as Double for the CSV, while the Decimal loop variables keep
                ' doing the month-to-month arithmetic.
                rpd = New RawPaymentDetail(CDbl(decCurrentOSAmount), intTotalPayments, CDbl(decPayment), CDbl(decCapitalThisMonth), CDbl(decInterestThisMonth), strPayDate)
                aExportArray.Add(rpd)

            Loop

            'update summary controls
            .lblValueNoOfPayments.Text = Format(intTotalPayments, "G")
            ' The capital figure is the sum of the monthly reductions. The total paid is that sum
            ' plus the interest.
            .lblValueCapitalPaid.Text = Format(decRunningBalance, "C")
            .lblValueInterestPaid.Text = Format(decInterestTotal, "C")
            .lblValueTotalPaid.Text = Format((decRunningBalance + decInterestTotal), "C")
        End With

    End Sub

    Private Sub CalculateFixedPayments()
        ''''''''''SECOND RAISON D'ETRE   

        Dim bolFirstTime As Boolean = True                  'determines if this is the first time through the loop.
        Dim lviDetail As ListViewItem                       'Temp loading holder


        Dim decInterestTotal As Decimal                     'running total for interest paid
        Dim decPayment As Decimal                           'the amount being paid this month
        Dim decMinimumAmount As Decimal                     'the minimum amount that can be paid on a monthly basis
        Dim decMinimumPercentage As Decimal                 'the minimum percentage of the Outstanding amount that can be paid on a monthly basis
        Dim decFixedMonthlyAmount As Decimal                'the fixed monthly amount
        Dim decCurrentOSAmount As Decimal                   'the current outstanding amount on the card
        Dim decInterest As Decimal                          'the Annual Interest Rate (as a decimal)
        Dim decInterestThisMonth As Decimal                 'the amount of interest to be paid this month
        Dim decCapitalThisMonth As Decimal                  'the amount of reduction made this month
        Dim decRunningBalance As Decimal                    'the balance left to be repaid
        Dim intTotalPayments As Integer                     'how many payments have been made
        Dim intMonthCount As Integer                        'counts number of months passing
        Dim strPayDate As String                            'payment date in string format.
        Dim pd As PaymentDetail                             'Payment Detail object
        Dim rpd As RawPaymentDetail                         'Raw Payment Detail object

        'set initial values and clear current details
        intMonthCount = 0
        aBreakdownArray.Clear()             'clear collection
        aExportArray.Clear()
        Call ResetListView()

        With Me
            'create columns necessary
            lstBreakdown.Columns.Add("Payment", 53, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Payment", 53, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Interest", 60, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Capital Reduction", 100, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Remaining Amount", 120, HorizontalAlignment.Right)
            lstBreakdown.Columns.Add("Payment Date", 120, HorizontalAlignment.Right)

            decInterest = CDec(.txtInterest.Text)                       'APR
            decMinimumAmount = CDec(.txtMinimumAmount.Text)             'monthly minimum in pounds
            If decInterest > 1 Then
                decInterest = decInterest / 100                                           'convert to percentage
            End If
            decInterest = decInterest / 12                              'monthly value
            decMinimumPercentage = CDec(.txtMinimumPercentage.Text)     'minimum monthly percentage
            If decMinimumPercentage > 1 Then
                decMinimumPercentage = decMinimumPercentage / 100                                       'convert to percentage
                decMinimumPercentage = decMinimumPercentage * 1                                         'in case only whole numbers provided
            End If
            decCurrentOSAmount = CDec(.txtCurrentOSAmount.Text)         'outstanding amount on card
            decPayment = 0                                              'no payments made yet
            decInterestThisMonth = 0                                    'interest not yet calculated
            decCapitalThisMonth = 0                                     'capital not yet calculated
            decInterestTotal = 0                                        'no money has yet been paid off
            intTotalPayments = 0                                        'number of payments so far
            decFixedMonthlyAmount = CDec(.txtMaximumAmount.Text)        'fixed monthly amount

            Do Until decCurrentOSAmount <= 0
                intMonthCount = intMonthCount + 1                           'note pass of time
                ' Whichever is larger is paid: the percentage of the balance or the fixed amount.
                ' Example: 3% of 5000 is 150, which is above a fixed 100, so 150 is paid.
                If (decCurrentOSAmount * decMinimumPercentage) > decFixedMonthlyAmount Then
                    decPayment = decMinimumPercentage * decCurrentOSAmount  'if percentage is more than fixed pay amount then else.
                Else
                    decPayment = decFixedMonthlyAmount                      'else fixed pay amount
                    If decCurrentOSAmount < decPayment Then                 'and if amount outstanding is less than fixed payment then
                        ' This is the final month: the balance plus its interest is paid, so the
                        ' balance reaches exactly zero.
                        decPayment = decCurrentOSAmount + (decInterest * decCurrentOSAmount) 'reduce fixed amount to amount still outstanding.
                    End If
                End If
                decInterestThisMonth = decInterest * decCurrentOSAmount 'calculate new interest to be paid this month
                decCapitalThisMonth = decPayment - decInterestThisMonth 'calculate reduction in amount outstanding
                If decCapitalThisMonth <= 0 Then Call ShowNoRepaymentMsg() : Exit Do 'the balance would never fall
                decCurrentOSAmount = decCurrentOSAmount - decCapitalThisMonth 'reduce amount outstanding
                decRunningBalance = decRunningBalance + decCapitalThisMonth 'running total of reductions
                decInterestTotal = decInterestTotal + decInterestThisMonth  'running total of interest paid
                'dynamic payment dates
                If (.rbFuturePaymentsYes.Checked) Then
                    ' Here bolFirstTime is still set on entry to the loop. Row 1 takes the picker
                    ' date, and row n takes the picker date plus n - 1 months.
                    If (bolFirstTime) Then
                        strPayDate = Format(.DTPPaymentDate.Value, "Short Date")  'date from dtp
                        bolFirstTime = False
                    Else
                        strPayDate = Format(AddMonths(.DTPPaymentDate.Value, intMonthCount - 1), "Short Date") 'date from variable
                    End If
                End If
                intTotalPayments = intTotalPayments + 1                         'note that another payment has been made

                'on screen
                lviDetail = New ListViewItem
                With lviDetail
                    .Text = intTotalPayments.ToString               'payment number
                    .SubItems.Add(Format(decPayment, "C"))          'total payment this month
                    .SubItems.Add(Format(decInterestThisMonth, "C")) 'interest paid this month
                    .SubItems.Add(Format(decCapitalThisMonth, "C"))  'reduction from total OS Amount
                    .SubItems.Add(Format(decCurrentOSAmount, "C"))  'total still outstanding
                    .SubItems.Add(strPayDate)                       'date of payment
                End With
                .lstBreakdown.Items.Add(lviDetail)             'add to listview control

                'arraylist
                pd = New PaymentDetail(Format(decCurrentOSAmount, "C"), intTotalPayments.ToString, _
                    Format(decPayment, "C"), Format(decCapitalThisMonth, "C"), Format(decInterestThisMonth, "C"), strPayDate)
                aBreakdownArray.Add(pd)                     'add object to arraylist

                rpd = New RawPaymentDetail(CDbl(decCurrentOSAmount), intTotalPayments, CDbl(decPayment), CDbl(decCapitalThisMonth), CDbl(decInterestThisMonth), strPayDate)
                aExportArray.Add(rpd)

            Loop

            'update summary controls
            .lblValueNoOfPayments.Text = Format(intTotalPayments, "G")
            .lblValueCapitalPaid.Text = Format(decRunningBalance, "C")
            .lblValueInterestPaid.Text = Format(decInterestTotal, "C")
            .lblValueTotalPaid.Text = Format((decRunningBalance + decInterestTotal), "C")
        End With
    End Sub

    Private Sub ResetListView()

        With lstBreakdown
            .Items.Clear()              'empty collection of records
            ' Columns are cleared as well as items because each calculation adds its columns
            ' again. Without this they would repeat on every click.
            .Columns.Clear()            'empty collection of columns (just in case we get carried away with the breakdown detail.)
        End With

    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        ' ValidateContents returns False when a required field is empty, not a number or below
        ' 0.01.
        If ValidateContents() = True Then               'See if we have criteria
            ' Both radio buttons are in pnlPayments and only one can be checked, so only one
            ' calculation runs.
            If rbCalcMinimumPayment.Checked = True Then
                CalculateMinimumPayments()
            End If
            If rbCalcFixedPayment.Checked = True Then
                CalculateFixedPayments()
            End If
            ' A successful calculation enables Save and Save As through UpdateMenu. Failed input
            ' disables them.
            bolCanSave = True                           'allow saves and prints
        Else                                            'insufficient data
            Call ShowInsufficientMsg()
            bolCanSave = False                          'don't allow saves and prints
        End If

        Call UpdateMenu()
    End Sub

    Private Sub rbCalcFixedPayment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcFixedPayment.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so the fixed amount field also hides
        ' when Minimum Payments is selected.
        lblFixedPayment.Visible = rbCalcFixedPayment.Checked
        lblFixedPayment.Enabled = rbCalcFixedPayment.Checked
        txtMaximumAmount.Visible = rbCalcFixedPayment.Checked
    End Sub

    Private Sub Setup()
        pnlBreakdown.Visible = True
        bolCanSave = False
        strExistingFile = ""
        Call UpdateMenu()
    End Sub

    Private Sub ShowStatusMessage(ByVal strMessage As String)
        'status bar at bottom of screen
        oStatus.Panels.Item(0).Text = strMessage
    End Sub

    ''' <summary>
    ''' There is no As clause, so this returns Object. It holds True only when all four required
    ''' fields, and on fixed payments the fixed amount, are numbers of at least 0.01.
    ''' </summary>
    Private Function ValidateContents()
        With Me
            'Check for interest rate, minimum percentage, minimum amount and current outstanding amount.
            'All other data is secondary and optional.
            If (Not IsNumeric(.txtInterest.Text)) Or _
                    (Val(.txtInterest.Text) < 0.01) Then
                Return False
            End If
            If (Not IsNumeric(.txtMinimumPercentage.Text)) Or _
                    (Val(.txtMinimumPercentage.Text) < 0.01) Then
                Return False
            End If
            If (Not IsNumeric(.txtMinimumAmount.Text)) Or _
                    (Val(.txtMinimumAmount.Text) < 0.01) Then
                Return False
            End If
            If (Not IsNumeric(.txtCurrentOSAmount.Text)) Or (Val(.txtCurrentOSAmount.Text) < 0.01) Then
                Return False
            End If
            If .rbCalcFixedPayment.Checked And ((Not IsNumeric(.txtMaximumAmount.Text)) Or (Val(.txtMaximumAmount.Text) < 0.01)) Then
                Return False
            End If
        End With

        Return True
    End Function

    Private WithEvents mScratch As ReportDocument
    Private Sub PrintResults()
        Dim objPreview As PrintPreviewDialog                                'preview
        Dim objReport As Object = New ReportDocument                        'report

        With objReport
            .Title = BuildTitle()                                           'title
            .SubTitleLeft = ""                                              'subtitle1
            .SubTitleRight = "Confidential"                                 'subtitle2
            .FooterLeft = BuildFooterLeft()                                 'botoml line subtitle
            .Font = New System.Drawing.Font("Ariel", 10)            'default font

            ' The report prints the formatted strings in aBreakdownArray, so it shows the figures
            ' as they appear on screen.
            .DataSource = aBreakdownArray                                   'array list holding report data
            .AutoDiscover = True
        End With

        objPreview = New PrintPreviewDialog                                          'create print preview dialog
        objPreview.Document = objReport                                         'associate dialog with report
        objPreview.WindowState = FormWindowState.Maximized                    'maximize preview
        objPreview.ShowDialog()                                                'show screen
    End Sub

    Private Function BuildTitle()
        'starts to build the report title based on the user's viewing options.
        Dim strTitle As String
        Dim strAmount As String

        strTitle = "Credit Card Breakdown Report"
        If txtDescription.TextLength > 0 Then
            strTitle = strTitle & " for " & Trim(txtDescription.Text)
        End If

        If rbCalcMinimumPayment.Checked = True Then
            strTitle = strTitle & " (based on Minimum Payments)"            'provide detail of payments ealso
        Else
            ' Val turns an empty or non-numeric fixed amount into 0, so the title then shows a
            ' zero amount.
            strAmount = Format(Val(txtMaximumAmount.Text), "C")
            strTitle = strTitle & " (based on Fixed Payments of " & strAmount & ")"
        End If

        Return strTitle
    End Function

    Private Function BuildFooterLeft()
        Dim strDate As String

        ' Assigning Now to a String gives the date and time in the current culture's format.
        strDate = Now()

        Return strDate
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintResults()
    End Sub

    Public Sub LoadDetails(ByVal pFileName As String)
        Dim xmlr As Xml.XmlTextReader               'read xmldocument
        Dim strAPR As String                        'interest rate
        Dim dtPayDate As Date                       'next payment date
        Dim strDesc As String
        Dim strMinPayment As String
        Dim strFixedPayment As String
        Dim strMinPct As String
        Dim strOSAmt As String
        Dim strPayMin As String
        Dim strSkipDec As String
        Dim strShowDate As String

        Try
            xmlr = New Xml.XmlTextReader(pFileName)
            ' With no resolver, no external DTD or entity is fetched while reading.
            xmlr.XmlResolver = Nothing
            'we need to add the root elements of our file to the Xml NameTable
            'so that the XmlTextReader is aware that it might find strings in the 
            'document that might match these strings.

            With xmlr
                .NameTable.Add("CCard")
                ' MoveToContent skips the declaration, comments and whitespace, so Name is an
                ' element name when the checks run.
                Do While xmlr.Read()                                                                        'read to end of file.
                    xmlr.MoveToContent()                                                                    'move beyond the declaration line
                    ' ReadElementString moves the reader past the element, so the next If tests
                    ' the element that follows. These checks are in the order WriteQuote writes
                    ' the elements, so one pass can take several of them. If the two orders
                    ' differ, Read may step over an element.
                    If xmlr.Name.Equals("Description") Then strDesc = xmlr.ReadElementString
                    If xmlr.Name.Equals("APR") Then strAPR = xmlr.ReadElementString
                    If xmlr.Name.Equals("MinimumPercentage") Then strMinPct = xmlr.ReadElementString
                    If xmlr.Name.Equals("MinimumPayment") Then strMinPayment = xmlr.ReadElementString
                    If xmlr.Name.Equals("OutstandingAmount") Then strOSAmt = xmlr.ReadElementString
                    ' NextDueDate is written with Date.ToString and read with CDate, and both use
                    ' the current culture. A file written under other date settings may parse to a
                    ' different date or fail.
                    If xmlr.Name.Equals("NextDueDate") Then dtPayDate = CDate(xmlr.ReadElementString)
                    If xmlr.Name.Equals("ShowPaymentDates") Then
                        strShowDate = xmlr.ReadElementString
                    End If
                    If xmlr.Name.Equals("MinimumPayments") Then strPayMin = xmlr.ReadElementString
                    If xmlr.Name.Equals("FixedMonthlyPayment") Then strFixedPayment = xmlr.ReadElementString
                    If xmlr.Name.Equals("SkipDecemberPayments") Then strSkipDec = xmlr.ReadElementString
                Loop
            End With

            With Me
                .txtDescription.Text = strDesc
                .txtInterest.Text = strAPR
                .txtMinimumPercentage.Text = strMinPct
                .txtMinimumAmount.Text = strMinPayment
                .txtCurrentOSAmount.Text = strOSAmt
                .DTPPaymentDate.Value = dtPayDate
                .txtMaximumAmount.Text = strFixedPayment
                ' Boolean.ToString writes "True", so the text is upper-cased before it is
                ' compared.
                If strPayMin.ToUpper = "TRUE" Then
                    .rbCalcFixedPayment.Checked = False
                    .rbCalcMinimumPayment.Checked = True
                Else
                    .rbCalcFixedPayment.Checked = True
                    .rbCalcMinimumPayment.Checked = False
                End If
                If strSkipDec.ToUpper = "TRUE" Then
                    .rbSkipDecemberNo.Checked = False
                    .rbSkipDecemberYes.Checked = True
                Else
                    .rbSkipDecemberNo.Checked = True
                    .rbSkipDecemberYes.Checked = False
                End If
                If strShowDate.ToUpper = "TRUE" Then
                    .rbFuturePaymentsNo.Checked = False
                    .rbFuturePaymentsYes.Checked = True
                Else
                    .rbFuturePaymentsNo.Checked = True
                    .rbFuturePaymentsYes.Checked = False
                End If

            End With

            ' The file name is kept only after a full read, so a later Save writes back to this
            ' file without asking for a name.
            strExistingFile = pFileName
        Catch ex As Xml.XmlException
            ' Only XmlException is caught here. The message gives the line and position from the
            ' exception. The file name is cleared so the title resets and the next Save asks for a
            ' name.
            MessageBox.Show(ex.Message & " (" & ex.LineNumber & ", " & ex.LinePosition & ") " & xmlr.Name, pFileName)
            strExistingFile = ""
        Finally
            ' This runs on success and on failure, so the file handle is always released.
            xmlr.Close()
        End Try

        Call SetTitleFileName(strExistingFile)

    End Sub

    Private Sub WriteQuote(ByVal strDescription As String, ByVal decAPR As Decimal, ByVal decMinPercent As Decimal, ByVal decMinPayment As Decimal, ByVal decOSAmt As Decimal, ByVal dtDateDue As Date, ByVal bolShowPayDates As Boolean, ByVal bolPayMin As Boolean, ByVal decMinFixedAmt As Decimal, ByVal bolSkipDec As Boolean)
        Dim sfd As New SaveFileDialog               'dialog for saving
        Dim strFile As String                       'file name

        Dim strAPR As String = decAPR.ToString()
        Dim strMinPercent As String = decMinPercent.ToString()
        Dim strMinPayment As String = decMinPayment.ToString()
        Dim strOSAmt As String = decOSAmt.ToString()
        Dim strDateDue As String = dtDateDue.ToString()
        Dim strShowPayDates As String = bolShowPayDates.ToString
        Dim strPayMin As String = bolPayMin.ToString()
        Dim strMinFixedAmt As String = decMinFixedAmt.ToString()
        Dim strSkipDec As String = bolSkipDec.ToString

        sfd.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        sfd.FilterIndex = 1
        sfd.RestoreDirectory = True

        ' An empty strExistingFile means there is no current file. The dialog appears only then,
        ' and if it is cancelled nothing is written.
        If strExistingFile = "" Then                'if we already have a file, don't provade a save dialog box.
            If sfd.ShowDialog() = DialogResult.OK Then
                strFile = sfd.FileName              'use the new name
                strExistingFile = strFile
            Else
                strFile = Nothing                   'exit this sub then.
            End If
        Else
            strFile = strExistingFile               'use the existing name
        End If

        'Here all the code to write the xml document to disk. 
        'Supposing that input is checked and it's all good....
        If Not strFile Is Nothing Then
            ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8 with no encoding
            ' attribute. The file is created or overwritten.
            Dim xmlw As New Xml.XmlTextWriter(strFile, Nothing)

            'I just want a clean nice readable file.
            With xmlw
                .Indentation = 4
                .IndentChar = " "
                .Formatting = Xml.Formatting.Indented

                .WriteStartDocument()

                .WriteComment("This is a sample file")
                .WriteStartElement("CCDetail")

                .WriteElementString("Description", strDescription)
                .WriteElementString("APR", strAPR)
                .WriteElementString("MinimumPercentage", strMinPercent)
                .WriteElementString("MinimumPayment", strMinPayment)
                .WriteElementString("OutstandingAmount", strOSAmt)
                ' The element names and their order here must match the checks in LoadDetails.
                .WriteElementString("NextDueDate", strDateDue)
                .WriteElementString("ShowPaymentDates", strShowPayDates)
                .WriteElementString("MinimumPayments", strPayMin)
                .WriteElementString("FixedMonthlyPayment", strMinFixedAmt)
                .WriteElementString("SkipDecemberPayments", strSkipDec)

                .WriteEndElement()  'this one is required for 'CCDetail' since we called WriteStartElement for it.

                ' WriteEndDocument also closes any element still open.
                .WriteEndDocument()
            End With

            xmlw.Flush()
            xmlw.Close()
        End If
    End Sub

    Public Function ExportToFile()
        Dim objColumnHeader As ColumnHeader
        Dim blnFirstHeading As Boolean
        Dim intTotalItems As Integer
        Dim intCount As Integer
        Dim objStreamWriter As IO.StreamWriter
        Dim objDialog As SaveFileDialog

        objDialog = New SaveFileDialog
        objDialog.AddExtension = True
        objDialog.DefaultExt = "csv"
        objDialog.Filter = "CSV Files(*.csv)|*.csv|Text Files(*.TXT)|*.txt|All Files(*.*)|*.*"

        'If the user has selected a file to write to then loop through each
        'of the columns adding comma's between them.
        If objDialog.ShowDialog() = DialogResult.OK Then
            ' CreateText overwrites an existing file of the same name.
            objStreamWriter = IO.File.CreateText(objDialog.FileName)
            'write the column headings
            blnFirstHeading = True

            ' The header comes from the list view columns, so it has the same order and names as
            ' the screen, including the two "Payment" headings.
            For Each objColumnHeader In lstBreakdown.Columns
                If blnFirstHeading Then
                    objStreamWriter.Write(objColumnHeader.Text)
                    blnFirstHeading = False
                Else
                    objStreamWriter.Write("," & objColumnHeader.Text)
                End If
            Next

            objStreamWriter.Write(ControlChars.NewLine)

            'After the headings have been loaded write the listview data to the file
            intTotalItems = aExportArray.Count
            intCount = 0


            ' Rows come from aExportArray, which holds plain Doubles, so currency symbols and
            ' thousands separators in the screen text cannot add commas. With no calculation only
            ' the header line is written.
            For intCount = 0 To (intTotalItems - 1)

                ' The fields are written in column order, not in RawPaymentDetail constructor
                ' order.
                objStreamWriter.Write(aExportArray(intCount).a1No)
                objStreamWriter.Write(",")
                objStreamWriter.Write(aExportArray(intCount).a3Amount)
                objStreamWriter.Write(",")
                objStreamWriter.Write(aExportArray(intCount).a5Interest)
                objStreamWriter.Write(",")
                objStreamWriter.Write(aExportArray(intCount).a4Capital)
                objStreamWriter.Write(",")
                objStreamWriter.Write(aExportArray(intCount).a2OSAmount)
                objStreamWriter.Write(",")
                objStreamWriter.Write(aExportArray(intCount).a6Paydate)

                objStreamWriter.Write(ControlChars.NewLine)

            Next
            objStreamWriter.Flush()
            objStreamWriter.Close()
        End If

    End Function

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Call ResetControls()
    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim ofd As OpenFileDialog 'the dialog that pops up

        ofd = New OpenFileDialog                    'new instance
        ofd.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = DialogResult.OK Then
            'create Xml file, read from it, populate controls
            LoadDetails(ofd.FileName)
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        If ValidateContents() = False Then
            Call ShowInsufficientMsg()
            bolCanSave = False
            Exit Sub
        End If

        'write details to file
        PrepareQuoteForWriting()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        If ValidateContents() = False Then
            Call ShowInsufficientMsg()
            bolCanSave = False
            Exit Sub
        End If

        ' Clearing the current file name makes WriteQuote show the save dialog. The title is then
        ' set to the new name, or reset if the dialog was cancelled.
        strExistingFile = ""    'trigger save as dialog to appear
        PrepareQuoteForWriting()
        Call SetTitleFileName(strExistingFile)
    End Sub

    ''' <summary>
    ''' End stops the program at once, without the usual form closing steps.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        End
    End Sub

    ''' <summary>
    ''' DateAdd by month cuts the day to the last day of a shorter month. A start day of 31 becomes
    ''' 30, or 28 or 29 in February.
    ''' </summary>
    Private Function AddMonths(ByVal tStartDate As Date, ByVal tMonths As Integer)
        'ADDS THE NUMBER OF MONTHS TO A START DATE
        Return DateAdd(DateInterval.Month, tMonths, tStartDate)

    End Function
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Call ExportToFile()
    End Sub

    Private Function UpdateMenu()
        'toggles the ability to re-save a file depending on cjanges
        If Me.bolCanSave = True Then
            Me.MenuItem6.Enabled = True
            Me.MenuItem7.Enabled = True
        Else
            Me.MenuItem6.Enabled = False
            Me.MenuItem7.Enabled = False
        End If
    End Function

    Private Sub PrepareQuoteForWriting()
        '       SOLE RAISON D'ETRE              SOLE RAISON D'ETRE              SOLE RAISON D'ETRE

        'collates quote items and calls write routine
        Dim strDescription As String = ""       '
        Dim strAPR As String = "0"
        Dim strMinPercent As String = "0"
        Dim strMinPayment As String = "0"
        Dim strOSAmount As String = "0"
        Dim dtNextDueDate As Date               '
        Dim bolFuturePayments As Boolean = False
        Dim bolPayMin As Boolean = False
        Dim strFixedAmount As String = "0"
        Dim bolSkipDec As Boolean = False     '

        With Me
            'get variables from screen
            strDescription = .txtDescription.Text       'CL-sh but not store
            strAPR = .txtInterest.Text                  'CL-s bot st
            strMinPercent = .txtMinimumPercentage.Text          'CL-s bot st
            strMinPayment = .txtMinimumAmount.Text              'CL-s bot st
            strOSAmount = .txtCurrentOSAmount.Text              'CL-s bot st
            dtNextDueDate = .DTPPaymentDate.Value             'CL -s not st
            bolFuturePayments = .rbFuturePaymentsYes.Checked            'CL - show but not store
            bolPayMin = .rbCalcMinimumPayment.Checked                   'CL - show but not store
            ' In minimum mode the fixed amount is saved as 0, whatever the hidden text box holds.
            If .rbCalcMinimumPayment.Checked = True Then
                strFixedAmount = "0"
            Else
                strFixedAmount = .txtMaximumAmount.Text                 'CL-s bot st
            End If
            bolSkipDec = .rbSkipDecemberYes.Checked                     'CL - show but not store

        End With

        Call WriteQuote(strDescription, CDec(strAPR), CDec(strMinPercent), CDec(strMinPayment), CDec(strOSAmount), dtNextDueDate, bolFuturePayments, bolPayMin, CDec(strFixedAmount), bolSkipDec)  'xml

    End Sub

    Private Function SetTitleFileName(ByVal strFile As String)
        If strFile = "" Then
            Me.Text = "Credit Card Checker"
        Else
            Me.Text = "Credit Card Checker - " & strFile
        End If
    End Function

    Private Sub ResetControls()
        With Me
            .txtCurrentOSAmount.Text = Nothing
            .txtDescription.Text = Nothing
            .txtInterest.Text = Nothing
            .txtMaximumAmount.Text = Nothing
            .txtMinimumAmount.Text = Nothing
            .txtMinimumPercentage.Text = Nothing
            .ResetListView() '(could add the detai not to display
            .lblValueCapitalPaid.Text = Nothing
            .lblValueInterestPaid.Text = Nothing
            .lblValueNoOfPayments.Text = Nothing
            .lblValuePaymentDate.Text = Nothing
            .lblValueTotalPaid.Text = Nothing
        End With
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim objAbout As New frmAbout()
        objAbout.ShowDialog()
    End Sub

    Private Sub ShowInsufficientMsg()
        Dim strMsg As String
        strMsg = ""
        strMsg = strMsg & "You need to supply a minimum about of information before we can calculate your payments." & ControlChars.CrLf & ControlChars.CrLf
        strMsg = strMsg & "You must supply the Annual Interest Rate, Minimum Payment Percentage, Minimum Payment Amount, and an Outstanding Balance (and a Fixed Payment when paying a fixed amount)."
        MessageBox.Show(strMsg, "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub ShowNoRepaymentMsg()
        MessageBox.Show("The monthly payment does not cover the monthly interest, so the balance would never be paid off.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' This sends F1 so the HelpProvider opens the help file as if the key had been pressed.
        SendKeys.Send("{F1}")
    End Sub
End Class
