Partial Class frmCC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents lstBreakdown As System.Windows.Forms.ListView
    Friend WithEvents lblValueTotalPaid As System.Windows.Forms.Label
    Friend WithEvents lblValueInterestPaid As System.Windows.Forms.Label
    Friend WithEvents lblValueCapitalPaid As System.Windows.Forms.Label
    Friend WithEvents lblValuePaymentDate As System.Windows.Forms.Label
    Friend WithEvents lblValueNoOfPayments As System.Windows.Forms.Label
    Friend WithEvents lblResultTotalPaid As System.Windows.Forms.Label
    Friend WithEvents lblResultInterestPaid As System.Windows.Forms.Label
    Friend WithEvents lblResultAmountCapital As System.Windows.Forms.Label
    Friend WithEvents lblResultFinalPayment As System.Windows.Forms.Label
    Friend WithEvents lblResultNoOfPayments As System.Windows.Forms.Label
    Friend WithEvents pnlBreakdown As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnGraph As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Friend WithEvents pnlPayments As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblFixedPayment As System.Windows.Forms.Label
    Friend WithEvents txtMaximumAmount As System.Windows.Forms.TextBox
    Friend WithEvents rbCalcFixedPayment As System.Windows.Forms.RadioButton
    Friend WithEvents rbCalcMinimumPayment As System.Windows.Forms.RadioButton
    Friend WithEvents pnlSkipDecember As System.Windows.Forms.Panel
    Friend WithEvents rbSkipDecemberNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbSkipDecemberYes As System.Windows.Forms.RadioButton
    Friend WithEvents pnlFuturePaymentDates As System.Windows.Forms.Panel
    Friend WithEvents rbFuturePaymentsNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbFuturePaymentsYes As System.Windows.Forms.RadioButton
    Friend WithEvents lblMinPercent As System.Windows.Forms.Label
    Friend WithEvents lblPercentAPR As System.Windows.Forms.Label
    Friend WithEvents lblSkipDecember As System.Windows.Forms.Label
    Friend WithEvents lblFuturePaymentDates As System.Windows.Forms.Label
    Friend WithEvents lblPaymentDate As System.Windows.Forms.Label
    Friend WithEvents lblMinimumPercent As System.Windows.Forms.Label
    Friend WithEvents txtMinimumPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblMinimumPayment As System.Windows.Forms.Label
    Friend WithEvents txtMinimumAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAPR As System.Windows.Forms.Label
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrentOSAmount As System.Windows.Forms.Label
    Friend WithEvents txtCurrentOSAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents oStatus As System.Windows.Forms.StatusBar
    Friend WithEvents oImages As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DTPPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents myHelp As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCC))
        Me.pnlBreakdown = New System.Windows.Forms.Panel
        Me.btnGraph = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lstBreakdown = New System.Windows.Forms.ListView
        Me.lblValueTotalPaid = New System.Windows.Forms.Label
        Me.lblValueInterestPaid = New System.Windows.Forms.Label
        Me.lblValueCapitalPaid = New System.Windows.Forms.Label
        Me.lblValuePaymentDate = New System.Windows.Forms.Label
        Me.lblValueNoOfPayments = New System.Windows.Forms.Label
        Me.lblResultTotalPaid = New System.Windows.Forms.Label
        Me.lblResultInterestPaid = New System.Windows.Forms.Label
        Me.lblResultAmountCapital = New System.Windows.Forms.Label
        Me.lblResultFinalPayment = New System.Windows.Forms.Label
        Me.lblResultNoOfPayments = New System.Windows.Forms.Label
        Me.oStatus = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.pnlDetail = New System.Windows.Forms.Panel
        Me.DTPPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.pnlPayments = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblFixedPayment = New System.Windows.Forms.Label
        Me.txtMaximumAmount = New System.Windows.Forms.TextBox
        Me.rbCalcFixedPayment = New System.Windows.Forms.RadioButton
        Me.rbCalcMinimumPayment = New System.Windows.Forms.RadioButton
        Me.pnlSkipDecember = New System.Windows.Forms.Panel
        Me.rbSkipDecemberNo = New System.Windows.Forms.RadioButton
        Me.rbSkipDecemberYes = New System.Windows.Forms.RadioButton
        Me.pnlFuturePaymentDates = New System.Windows.Forms.Panel
        Me.rbFuturePaymentsNo = New System.Windows.Forms.RadioButton
        Me.rbFuturePaymentsYes = New System.Windows.Forms.RadioButton
        Me.lblMinPercent = New System.Windows.Forms.Label
        Me.lblPercentAPR = New System.Windows.Forms.Label
        Me.lblSkipDecember = New System.Windows.Forms.Label
        Me.lblFuturePaymentDates = New System.Windows.Forms.Label
        Me.lblPaymentDate = New System.Windows.Forms.Label
        Me.lblMinimumPercent = New System.Windows.Forms.Label
        Me.txtMinimumPercentage = New System.Windows.Forms.TextBox
        Me.lblMinimumPayment = New System.Windows.Forms.Label
        Me.txtMinimumAmount = New System.Windows.Forms.TextBox
        Me.lblAPR = New System.Windows.Forms.Label
        Me.txtInterest = New System.Windows.Forms.TextBox
        Me.lblCurrentOSAmount = New System.Windows.Forms.Label
        Me.txtCurrentOSAmount = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.oImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.myHelp = New System.Windows.Forms.HelpProvider
        Me.pnlBreakdown.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetail.SuspendLayout()
        Me.pnlPayments.SuspendLayout()
        Me.pnlSkipDecember.SuspendLayout()
        Me.pnlFuturePaymentDates.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBreakdown
        '
        Me.pnlBreakdown.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBreakdown.Controls.Add(Me.btnGraph)
        Me.pnlBreakdown.Controls.Add(Me.btnExport)
        Me.pnlBreakdown.Controls.Add(Me.btnPrint)
        Me.pnlBreakdown.Controls.Add(Me.LinkLabel1)
        Me.pnlBreakdown.Controls.Add(Me.lstBreakdown)
        Me.pnlBreakdown.Controls.Add(Me.lblValueTotalPaid)
        Me.pnlBreakdown.Controls.Add(Me.lblValueInterestPaid)
        Me.pnlBreakdown.Controls.Add(Me.lblValueCapitalPaid)
        Me.pnlBreakdown.Controls.Add(Me.lblValuePaymentDate)
        Me.pnlBreakdown.Controls.Add(Me.lblValueNoOfPayments)
        Me.pnlBreakdown.Controls.Add(Me.lblResultTotalPaid)
        Me.pnlBreakdown.Controls.Add(Me.lblResultInterestPaid)
        Me.pnlBreakdown.Controls.Add(Me.lblResultAmountCapital)
        Me.pnlBreakdown.Controls.Add(Me.lblResultFinalPayment)
        Me.pnlBreakdown.Controls.Add(Me.lblResultNoOfPayments)
        Me.pnlBreakdown.DockPadding.All = 5
        Me.pnlBreakdown.Location = New System.Drawing.Point(286, 6)
        Me.pnlBreakdown.Name = "pnlBreakdown"
        Me.pnlBreakdown.Size = New System.Drawing.Size(418, 357)
        Me.pnlBreakdown.TabIndex = 34
        '
        'btnGraph
        '
        Me.btnGraph.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGraph.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGraph.Location = New System.Drawing.Point(332, 58)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(75, 20)
        Me.btnGraph.TabIndex = 51
        Me.btnGraph.Text = "Graph..."
        Me.btnGraph.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Location = New System.Drawing.Point(332, 32)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 20)
        Me.btnExport.TabIndex = 50
        Me.btnExport.Text = "Export..."
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Location = New System.Drawing.Point(332, 6)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 20)
        Me.btnPrint.TabIndex = 49
        Me.btnPrint.Text = "Print..."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(318, 86)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 14)
        Me.LinkLabel1.TabIndex = 48
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Explain Columns"
        Me.LinkLabel1.Visible = False
        '
        'lstBreakdown
        '
        Me.lstBreakdown.AllowColumnReorder = True
        Me.lstBreakdown.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBreakdown.FullRowSelect = True
        Me.lstBreakdown.Location = New System.Drawing.Point(5, 105)
        Me.lstBreakdown.Name = "lstBreakdown"
        Me.lstBreakdown.Size = New System.Drawing.Size(408, 242)
        Me.lstBreakdown.TabIndex = 47
        Me.lstBreakdown.View = System.Windows.Forms.View.Details
        '
        'lblValueTotalPaid
        '
        Me.lblValueTotalPaid.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblValueTotalPaid.Location = New System.Drawing.Point(126, 82)
        Me.lblValueTotalPaid.Name = "lblValueTotalPaid"
        Me.lblValueTotalPaid.Size = New System.Drawing.Size(112, 16)
        Me.lblValueTotalPaid.TabIndex = 46
        Me.lblValueTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValueInterestPaid
        '
        Me.lblValueInterestPaid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblValueInterestPaid.Location = New System.Drawing.Point(126, 60)
        Me.lblValueInterestPaid.Name = "lblValueInterestPaid"
        Me.lblValueInterestPaid.Size = New System.Drawing.Size(112, 16)
        Me.lblValueInterestPaid.TabIndex = 45
        Me.lblValueInterestPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValueCapitalPaid
        '
        Me.lblValueCapitalPaid.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblValueCapitalPaid.Location = New System.Drawing.Point(126, 42)
        Me.lblValueCapitalPaid.Name = "lblValueCapitalPaid"
        Me.lblValueCapitalPaid.Size = New System.Drawing.Size(112, 16)
        Me.lblValueCapitalPaid.TabIndex = 44
        Me.lblValueCapitalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValuePaymentDate
        '
        Me.lblValuePaymentDate.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblValuePaymentDate.Location = New System.Drawing.Point(126, 24)
        Me.lblValuePaymentDate.Name = "lblValuePaymentDate"
        Me.lblValuePaymentDate.Size = New System.Drawing.Size(112, 16)
        Me.lblValuePaymentDate.TabIndex = 43
        Me.lblValuePaymentDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValuePaymentDate.Visible = False
        '
        'lblValueNoOfPayments
        '
        Me.lblValueNoOfPayments.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblValueNoOfPayments.Location = New System.Drawing.Point(126, 6)
        Me.lblValueNoOfPayments.Name = "lblValueNoOfPayments"
        Me.lblValueNoOfPayments.Size = New System.Drawing.Size(112, 16)
        Me.lblValueNoOfPayments.TabIndex = 42
        Me.lblValueNoOfPayments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResultTotalPaid
        '
        Me.lblResultTotalPaid.Location = New System.Drawing.Point(6, 82)
        Me.lblResultTotalPaid.Name = "lblResultTotalPaid"
        Me.lblResultTotalPaid.Size = New System.Drawing.Size(112, 16)
        Me.lblResultTotalPaid.TabIndex = 41
        Me.lblResultTotalPaid.Text = "Total Paid"
        '
        'lblResultInterestPaid
        '
        Me.lblResultInterestPaid.Location = New System.Drawing.Point(6, 60)
        Me.lblResultInterestPaid.Name = "lblResultInterestPaid"
        Me.lblResultInterestPaid.Size = New System.Drawing.Size(112, 16)
        Me.lblResultInterestPaid.TabIndex = 40
        Me.lblResultInterestPaid.Text = "Interest Paid"
        '
        'lblResultAmountCapital
        '
        Me.lblResultAmountCapital.Location = New System.Drawing.Point(6, 42)
        Me.lblResultAmountCapital.Name = "lblResultAmountCapital"
        Me.lblResultAmountCapital.Size = New System.Drawing.Size(112, 16)
        Me.lblResultAmountCapital.TabIndex = 39
        Me.lblResultAmountCapital.Text = "Capital Paid"
        '
        'lblResultFinalPayment
        '
        Me.lblResultFinalPayment.Location = New System.Drawing.Point(6, 24)
        Me.lblResultFinalPayment.Name = "lblResultFinalPayment"
        Me.lblResultFinalPayment.Size = New System.Drawing.Size(112, 16)
        Me.lblResultFinalPayment.TabIndex = 38
        Me.lblResultFinalPayment.Text = "Final Payment Date"
        Me.lblResultFinalPayment.Visible = False
        '
        'lblResultNoOfPayments
        '
        Me.lblResultNoOfPayments.Location = New System.Drawing.Point(6, 6)
        Me.lblResultNoOfPayments.Name = "lblResultNoOfPayments"
        Me.lblResultNoOfPayments.Size = New System.Drawing.Size(112, 16)
        Me.lblResultNoOfPayments.TabIndex = 37
        Me.lblResultNoOfPayments.Text = "Number of Payments"
        '
        'oStatus
        '
        Me.myHelp.SetHelpNavigator(Me.oStatus, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.oStatus.Location = New System.Drawing.Point(0, 379)
        Me.oStatus.Name = "oStatus"
        Me.oStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel3})
        Me.myHelp.SetShowHelp(Me.oStatus, True)
        Me.oStatus.ShowPanels = True
        Me.oStatus.Size = New System.Drawing.Size(704, 22)
        Me.oStatus.SizingGrip = False
        Me.oStatus.TabIndex = 36
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Icon = CType(resources.GetObject("StatusBarPanel1.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel1.Text = "Credit Card Checker"
        Me.StatusBarPanel1.Width = 552
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Text = "Copyright 2007 Caltania Limited"
        Me.StatusBarPanel3.Width = 152
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9})
        Me.MenuItem1.Text = "File"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "New"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "Open..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "Save"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "Save As..."
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem2.Text = "Help"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "Contents"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        Me.MenuItem12.Text = "About Credit Card Checker"
        '
        'pnlDetail
        '
        Me.pnlDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlDetail.Controls.Add(Me.DTPPaymentDate)
        Me.pnlDetail.Controls.Add(Me.pnlPayments)
        Me.pnlDetail.Controls.Add(Me.pnlSkipDecember)
        Me.pnlDetail.Controls.Add(Me.pnlFuturePaymentDates)
        Me.pnlDetail.Controls.Add(Me.lblMinPercent)
        Me.pnlDetail.Controls.Add(Me.lblPercentAPR)
        Me.pnlDetail.Controls.Add(Me.lblSkipDecember)
        Me.pnlDetail.Controls.Add(Me.lblFuturePaymentDates)
        Me.pnlDetail.Controls.Add(Me.lblPaymentDate)
        Me.pnlDetail.Controls.Add(Me.lblMinimumPercent)
        Me.pnlDetail.Controls.Add(Me.txtMinimumPercentage)
        Me.pnlDetail.Controls.Add(Me.lblMinimumPayment)
        Me.pnlDetail.Controls.Add(Me.txtMinimumAmount)
        Me.pnlDetail.Controls.Add(Me.lblAPR)
        Me.pnlDetail.Controls.Add(Me.txtInterest)
        Me.pnlDetail.Controls.Add(Me.lblCurrentOSAmount)
        Me.pnlDetail.Controls.Add(Me.txtCurrentOSAmount)
        Me.pnlDetail.Controls.Add(Me.lblDescription)
        Me.pnlDetail.Controls.Add(Me.txtDescription)
        Me.pnlDetail.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(284, 317)
        Me.pnlDetail.TabIndex = 37
        '
        'DTPPaymentDate
        '
        Me.DTPPaymentDate.CustomFormat = "dd/mm/yyyy"
        Me.DTPPaymentDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPPaymentDate.Location = New System.Drawing.Point(156, 142)
        Me.DTPPaymentDate.Name = "DTPPaymentDate"
        Me.DTPPaymentDate.Size = New System.Drawing.Size(98, 22)
        Me.DTPPaymentDate.TabIndex = 6
        '
        'pnlPayments
        '
        Me.pnlPayments.Controls.Add(Me.Label10)
        Me.pnlPayments.Controls.Add(Me.lblFixedPayment)
        Me.pnlPayments.Controls.Add(Me.txtMaximumAmount)
        Me.pnlPayments.Controls.Add(Me.rbCalcFixedPayment)
        Me.pnlPayments.Controls.Add(Me.rbCalcMinimumPayment)
        Me.pnlPayments.Location = New System.Drawing.Point(2, 189)
        Me.pnlPayments.Name = "pnlPayments"
        Me.pnlPayments.Size = New System.Drawing.Size(252, 90)
        Me.pnlPayments.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(2, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 16)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Calculates payments based on"
        '
        'lblFixedPayment
        '
        Me.lblFixedPayment.Location = New System.Drawing.Point(50, 60)
        Me.lblFixedPayment.Name = "lblFixedPayment"
        Me.lblFixedPayment.Size = New System.Drawing.Size(104, 22)
        Me.lblFixedPayment.TabIndex = 14
        Me.lblFixedPayment.Text = "Fixed Payment (£)"
        Me.lblFixedPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFixedPayment.Visible = False
        '
        'txtMaximumAmount
        '
        Me.txtMaximumAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaximumAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaximumAmount.Location = New System.Drawing.Point(156, 60)
        Me.txtMaximumAmount.Name = "txtMaximumAmount"
        Me.txtMaximumAmount.Size = New System.Drawing.Size(80, 22)
        Me.txtMaximumAmount.TabIndex = 12
        Me.txtMaximumAmount.Text = ""
        Me.txtMaximumAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaximumAmount.Visible = False
        '
        'rbCalcFixedPayment
        '
        Me.rbCalcFixedPayment.Location = New System.Drawing.Point(16, 38)
        Me.rbCalcFixedPayment.Name = "rbCalcFixedPayment"
        Me.rbCalcFixedPayment.Size = New System.Drawing.Size(138, 24)
        Me.rbCalcFixedPayment.TabIndex = 11
        Me.rbCalcFixedPayment.TabStop = True
        Me.rbCalcFixedPayment.Text = "Fixed Payments"
        '
        'rbCalcMinimumPayment
        '
        Me.rbCalcMinimumPayment.Checked = True
        Me.rbCalcMinimumPayment.Location = New System.Drawing.Point(16, 22)
        Me.rbCalcMinimumPayment.Name = "rbCalcMinimumPayment"
        Me.rbCalcMinimumPayment.Size = New System.Drawing.Size(138, 16)
        Me.rbCalcMinimumPayment.TabIndex = 10
        Me.rbCalcMinimumPayment.TabStop = True
        Me.rbCalcMinimumPayment.Text = "Minimum Payments"
        '
        'pnlSkipDecember
        '
        Me.pnlSkipDecember.Controls.Add(Me.rbSkipDecemberNo)
        Me.pnlSkipDecember.Controls.Add(Me.rbSkipDecemberYes)
        Me.pnlSkipDecember.Location = New System.Drawing.Point(156, 285)
        Me.pnlSkipDecember.Name = "pnlSkipDecember"
        Me.pnlSkipDecember.Size = New System.Drawing.Size(96, 16)
        Me.pnlSkipDecember.TabIndex = 47
        '
        'rbSkipDecemberNo
        '
        Me.rbSkipDecemberNo.Location = New System.Drawing.Point(48, 0)
        Me.rbSkipDecemberNo.Name = "rbSkipDecemberNo"
        Me.rbSkipDecemberNo.Size = New System.Drawing.Size(48, 16)
        Me.rbSkipDecemberNo.TabIndex = 15
        Me.rbSkipDecemberNo.TabStop = True
        Me.rbSkipDecemberNo.Text = "No"
        Me.rbSkipDecemberNo.Visible = False
        '
        'rbSkipDecemberYes
        '
        Me.rbSkipDecemberYes.Checked = True
        Me.rbSkipDecemberYes.Location = New System.Drawing.Point(0, 0)
        Me.rbSkipDecemberYes.Name = "rbSkipDecemberYes"
        Me.rbSkipDecemberYes.Size = New System.Drawing.Size(48, 16)
        Me.rbSkipDecemberYes.TabIndex = 14
        Me.rbSkipDecemberYes.TabStop = True
        Me.rbSkipDecemberYes.Text = "Yes"
        Me.rbSkipDecemberYes.Visible = False
        '
        'pnlFuturePaymentDates
        '
        Me.pnlFuturePaymentDates.Controls.Add(Me.rbFuturePaymentsNo)
        Me.pnlFuturePaymentDates.Controls.Add(Me.rbFuturePaymentsYes)
        Me.pnlFuturePaymentDates.Location = New System.Drawing.Point(156, 169)
        Me.pnlFuturePaymentDates.Name = "pnlFuturePaymentDates"
        Me.pnlFuturePaymentDates.Size = New System.Drawing.Size(96, 16)
        Me.pnlFuturePaymentDates.TabIndex = 43
        '
        'rbFuturePaymentsNo
        '
        Me.rbFuturePaymentsNo.Location = New System.Drawing.Point(48, 0)
        Me.rbFuturePaymentsNo.Name = "rbFuturePaymentsNo"
        Me.rbFuturePaymentsNo.Size = New System.Drawing.Size(48, 16)
        Me.rbFuturePaymentsNo.TabIndex = 8
        Me.rbFuturePaymentsNo.TabStop = True
        Me.rbFuturePaymentsNo.Text = "No"
        '
        'rbFuturePaymentsYes
        '
        Me.rbFuturePaymentsYes.Checked = True
        Me.rbFuturePaymentsYes.Location = New System.Drawing.Point(0, 0)
        Me.rbFuturePaymentsYes.Name = "rbFuturePaymentsYes"
        Me.rbFuturePaymentsYes.Size = New System.Drawing.Size(48, 16)
        Me.rbFuturePaymentsYes.TabIndex = 7
        Me.rbFuturePaymentsYes.TabStop = True
        Me.rbFuturePaymentsYes.Text = "Yes"
        '
        'lblMinPercent
        '
        Me.lblMinPercent.Location = New System.Drawing.Point(204, 63)
        Me.lblMinPercent.Name = "lblMinPercent"
        Me.lblMinPercent.Size = New System.Drawing.Size(12, 22)
        Me.lblMinPercent.TabIndex = 53
        Me.lblMinPercent.Text = "%"
        Me.lblMinPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentAPR
        '
        Me.lblPercentAPR.Location = New System.Drawing.Point(204, 37)
        Me.lblPercentAPR.Name = "lblPercentAPR"
        Me.lblPercentAPR.Size = New System.Drawing.Size(12, 22)
        Me.lblPercentAPR.TabIndex = 52
        Me.lblPercentAPR.Text = "%"
        Me.lblPercentAPR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkipDecember
        '
        Me.lblSkipDecember.Location = New System.Drawing.Point(4, 285)
        Me.lblSkipDecember.Name = "lblSkipDecember"
        Me.lblSkipDecember.Size = New System.Drawing.Size(152, 16)
        Me.lblSkipDecember.TabIndex = 51
        Me.lblSkipDecember.Text = "Skip December Payment"
        Me.lblSkipDecember.Visible = False
        '
        'lblFuturePaymentDates
        '
        Me.lblFuturePaymentDates.Location = New System.Drawing.Point(4, 169)
        Me.lblFuturePaymentDates.Name = "lblFuturePaymentDates"
        Me.lblFuturePaymentDates.Size = New System.Drawing.Size(152, 16)
        Me.lblFuturePaymentDates.TabIndex = 50
        Me.lblFuturePaymentDates.Text = "Show Future Payment Dates"
        '
        'lblPaymentDate
        '
        Me.lblPaymentDate.Location = New System.Drawing.Point(4, 141)
        Me.lblPaymentDate.Name = "lblPaymentDate"
        Me.lblPaymentDate.Size = New System.Drawing.Size(144, 22)
        Me.lblPaymentDate.TabIndex = 49
        Me.lblPaymentDate.Text = "Date Payment Due"
        Me.lblPaymentDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinimumPercent
        '
        Me.lblMinimumPercent.Location = New System.Drawing.Point(4, 63)
        Me.lblMinimumPercent.Name = "lblMinimumPercent"
        Me.lblMinimumPercent.Size = New System.Drawing.Size(144, 22)
        Me.lblMinimumPercent.TabIndex = 46
        Me.lblMinimumPercent.Text = "Minimum Payment %"
        Me.lblMinimumPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMinimumPercentage
        '
        Me.txtMinimumPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinimumPercentage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimumPercentage.Location = New System.Drawing.Point(156, 63)
        Me.txtMinimumPercentage.Name = "txtMinimumPercentage"
        Me.txtMinimumPercentage.Size = New System.Drawing.Size(48, 22)
        Me.txtMinimumPercentage.TabIndex = 3
        Me.txtMinimumPercentage.Text = ""
        Me.txtMinimumPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMinimumPayment
        '
        Me.lblMinimumPayment.Location = New System.Drawing.Point(4, 89)
        Me.lblMinimumPayment.Name = "lblMinimumPayment"
        Me.lblMinimumPayment.Size = New System.Drawing.Size(144, 22)
        Me.lblMinimumPayment.TabIndex = 44
        Me.lblMinimumPayment.Text = "Minimum Payment"
        Me.lblMinimumPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMinimumAmount
        '
        Me.txtMinimumAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinimumAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimumAmount.Location = New System.Drawing.Point(156, 89)
        Me.txtMinimumAmount.Name = "txtMinimumAmount"
        Me.txtMinimumAmount.Size = New System.Drawing.Size(48, 22)
        Me.txtMinimumAmount.TabIndex = 4
        Me.txtMinimumAmount.Text = ""
        Me.txtMinimumAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAPR
        '
        Me.lblAPR.Location = New System.Drawing.Point(4, 37)
        Me.lblAPR.Name = "lblAPR"
        Me.lblAPR.Size = New System.Drawing.Size(144, 22)
        Me.lblAPR.TabIndex = 41
        Me.lblAPR.Text = "Annual Interest Rate"
        Me.lblAPR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInterest
        '
        Me.txtInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterest.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterest.Location = New System.Drawing.Point(156, 37)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.Size = New System.Drawing.Size(48, 22)
        Me.txtInterest.TabIndex = 2
        Me.txtInterest.Text = ""
        Me.txtInterest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCurrentOSAmount
        '
        Me.lblCurrentOSAmount.Location = New System.Drawing.Point(4, 115)
        Me.lblCurrentOSAmount.Name = "lblCurrentOSAmount"
        Me.lblCurrentOSAmount.Size = New System.Drawing.Size(144, 22)
        Me.lblCurrentOSAmount.TabIndex = 38
        Me.lblCurrentOSAmount.Text = "Outstanding Balance"
        Me.lblCurrentOSAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurrentOSAmount
        '
        Me.txtCurrentOSAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrentOSAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentOSAmount.Location = New System.Drawing.Point(156, 115)
        Me.txtCurrentOSAmount.Name = "txtCurrentOSAmount"
        Me.txtCurrentOSAmount.Size = New System.Drawing.Size(80, 22)
        Me.txtCurrentOSAmount.TabIndex = 5
        Me.txtCurrentOSAmount.Text = ""
        Me.txtCurrentOSAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(4, 7)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(144, 22)
        Me.lblDescription.TabIndex = 35
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(156, 7)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(120, 22)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Text = ""
        '
        'btnCalculate
        '
        Me.btnCalculate.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles))
        Me.btnCalculate.BackColor = System.Drawing.Color.White
        Me.btnCalculate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalculate.Location = New System.Drawing.Point(6, 325)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(272, 24)
        Me.btnCalculate.TabIndex = 49
        Me.btnCalculate.Text = "Calculate"
        '
        'oImages
        '
        Me.oImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.oImages.ImageStream = CType(resources.GetObject("oImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.oImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'myHelp
        '
        Me.myHelp.HelpNamespace = "elvelia.chm"
        '
        'frmCC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(704, 401)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.oStatus)
        Me.Controls.Add(Me.pnlBreakdown)
        Me.HelpButton = True
        Me.myHelp.SetHelpKeyword(Me, "Overview")
        Me.myHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(712, 432)
        Me.Name = "frmCC"
        Me.myHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Credit Card Checker"
        Me.pnlBreakdown.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlPayments.ResumeLayout(False)
        Me.pnlSkipDecember.ResumeLayout(False)
        Me.pnlFuturePaymentDates.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
