<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChallanReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbuserid = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdbtnparticularuser = New System.Windows.Forms.RadioButton()
        Me.rdbtnallusers = New System.Windows.Forms.RadioButton()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdbtnparticular = New System.Windows.Forms.RadioButton()
        Me.rdbtnall = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbcashmemoid = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dttodate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtfromdate = New System.Windows.Forms.DateTimePicker()
        Me.cmbwholesaleid = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbtndetail = New System.Windows.Forms.RadioButton()
        Me.rdbtnsummary = New System.Windows.Forms.RadioButton()
        Me.SummaryGroupbox = New System.Windows.Forms.GroupBox()
        Me.txttotvatamt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txttotamt = New System.Windows.Forms.TextBox()
        Me.txtpaidamt = New System.Windows.Forms.TextBox()
        Me.txtbalamt = New System.Windows.Forms.TextBox()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.Slno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalePartyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CashMemoNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cashmemodate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaleDiscountAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillVatAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailGroupBox = New System.Windows.Forms.GroupBox()
        Me.txtunittotal = New System.Windows.Forms.TextBox()
        Me.Detailgrid = New System.Windows.Forms.DataGridView()
        Me.Office1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SL_NO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiptDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YNVat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VatPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VatAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SummaryGroupbox.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailGroupBox.SuspendLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(1162, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(103, 15)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Challan Report"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtofficeid)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbuserid)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.txtUsrId)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbcashmemoid)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dttodate)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtfromdate)
        Me.GroupBox1.Controls.Add(Me.cmbwholesaleid)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1246, 99)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1164, 19)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 21)
        Me.txtofficeid.TabIndex = 39
        Me.txtofficeid.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(726, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "User "
        Me.Label4.Visible = False
        '
        'cmbuserid
        '
        Me.cmbuserid.FormattingEnabled = True
        Me.cmbuserid.Location = New System.Drawing.Point(689, 44)
        Me.cmbuserid.Name = "cmbuserid"
        Me.cmbuserid.Size = New System.Drawing.Size(130, 23)
        Me.cmbuserid.TabIndex = 59
        Me.cmbuserid.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdbtnparticularuser)
        Me.GroupBox5.Controls.Add(Me.rdbtnallusers)
        Me.GroupBox5.Location = New System.Drawing.Point(554, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(130, 70)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        '
        'rdbtnparticularuser
        '
        Me.rdbtnparticularuser.AutoSize = True
        Me.rdbtnparticularuser.Location = New System.Drawing.Point(7, 40)
        Me.rdbtnparticularuser.Name = "rdbtnparticularuser"
        Me.rdbtnparticularuser.Size = New System.Drawing.Size(121, 19)
        Me.rdbtnparticularuser.TabIndex = 1
        Me.rdbtnparticularuser.TabStop = True
        Me.rdbtnparticularuser.Text = "Particular User"
        Me.rdbtnparticularuser.UseVisualStyleBackColor = True
        '
        'rdbtnallusers
        '
        Me.rdbtnallusers.AutoSize = True
        Me.rdbtnallusers.Location = New System.Drawing.Point(7, 15)
        Me.rdbtnallusers.Name = "rdbtnallusers"
        Me.rdbtnallusers.Size = New System.Drawing.Size(82, 19)
        Me.rdbtnallusers.TabIndex = 0
        Me.rdbtnallusers.TabStop = True
        Me.rdbtnallusers.Text = "All Users"
        Me.rdbtnallusers.UseVisualStyleBackColor = True
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1176, 47)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 21)
        Me.txtUsrId.TabIndex = 24
        Me.txtUsrId.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdbtnparticular)
        Me.GroupBox4.Controls.Add(Me.rdbtnall)
        Me.GroupBox4.Location = New System.Drawing.Point(139, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'rdbtnparticular
        '
        Me.rdbtnparticular.AutoSize = True
        Me.rdbtnparticular.Location = New System.Drawing.Point(19, 40)
        Me.rdbtnparticular.Name = "rdbtnparticular"
        Me.rdbtnparticular.Size = New System.Drawing.Size(87, 19)
        Me.rdbtnparticular.TabIndex = 1
        Me.rdbtnparticular.TabStop = True
        Me.rdbtnparticular.Text = "Particular"
        Me.rdbtnparticular.UseVisualStyleBackColor = True
        '
        'rdbtnall
        '
        Me.rdbtnall.AutoSize = True
        Me.rdbtnall.Location = New System.Drawing.Point(19, 15)
        Me.rdbtnall.Name = "rdbtnall"
        Me.rdbtnall.Size = New System.Drawing.Size(41, 19)
        Me.rdbtnall.TabIndex = 0
        Me.rdbtnall.TabStop = True
        Me.rdbtnall.Text = "All"
        Me.rdbtnall.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(362, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 15)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Challan Number "
        '
        'cmbcashmemoid
        '
        Me.cmbcashmemoid.FormattingEnabled = True
        Me.cmbcashmemoid.Location = New System.Drawing.Point(281, 35)
        Me.cmbcashmemoid.Name = "cmbcashmemoid"
        Me.cmbcashmemoid.Size = New System.Drawing.Size(257, 23)
        Me.cmbcashmemoid.TabIndex = 57
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(1056, 68)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 56
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(1056, 43)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 55
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(1056, 15)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 54
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(836, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "To Date"
        '
        'dttodate
        '
        Me.dttodate.CustomFormat = "dd/MM/yyyy"
        Me.dttodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodate.Location = New System.Drawing.Point(903, 54)
        Me.dttodate.Name = "dttodate"
        Me.dttodate.Size = New System.Drawing.Size(121, 21)
        Me.dttodate.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(819, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "From Date"
        '
        'dtfromdate
        '
        Me.dtfromdate.CustomFormat = "dd/MM/yyyy"
        Me.dtfromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfromdate.Location = New System.Drawing.Point(903, 19)
        Me.dtfromdate.Name = "dtfromdate"
        Me.dtfromdate.Size = New System.Drawing.Size(121, 21)
        Me.dtfromdate.TabIndex = 50
        '
        'cmbwholesaleid
        '
        Me.cmbwholesaleid.FormattingEnabled = True
        Me.cmbwholesaleid.Location = New System.Drawing.Point(281, 62)
        Me.cmbwholesaleid.Name = "cmbwholesaleid"
        Me.cmbwholesaleid.Size = New System.Drawing.Size(257, 23)
        Me.cmbwholesaleid.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbtndetail)
        Me.GroupBox3.Controls.Add(Me.rdbtnsummary)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'rdbtndetail
        '
        Me.rdbtndetail.AutoSize = True
        Me.rdbtndetail.Location = New System.Drawing.Point(19, 40)
        Me.rdbtndetail.Name = "rdbtndetail"
        Me.rdbtndetail.Size = New System.Drawing.Size(63, 19)
        Me.rdbtndetail.TabIndex = 1
        Me.rdbtndetail.TabStop = True
        Me.rdbtndetail.Text = "Detail"
        Me.rdbtndetail.UseVisualStyleBackColor = True
        '
        'rdbtnsummary
        '
        Me.rdbtnsummary.AutoSize = True
        Me.rdbtnsummary.Location = New System.Drawing.Point(19, 15)
        Me.rdbtnsummary.Name = "rdbtnsummary"
        Me.rdbtnsummary.Size = New System.Drawing.Size(85, 19)
        Me.rdbtnsummary.TabIndex = 0
        Me.rdbtnsummary.TabStop = True
        Me.rdbtnsummary.Text = "Summary"
        Me.rdbtnsummary.UseVisualStyleBackColor = True
        '
        'SummaryGroupbox
        '
        Me.SummaryGroupbox.Controls.Add(Me.txttotvatamt)
        Me.SummaryGroupbox.Controls.Add(Me.Label1)
        Me.SummaryGroupbox.Controls.Add(Me.txttotamt)
        Me.SummaryGroupbox.Controls.Add(Me.txtpaidamt)
        Me.SummaryGroupbox.Controls.Add(Me.txtbalamt)
        Me.SummaryGroupbox.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroupbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroupbox.Location = New System.Drawing.Point(12, 117)
        Me.SummaryGroupbox.Name = "SummaryGroupbox"
        Me.SummaryGroupbox.Size = New System.Drawing.Size(1300, 535)
        Me.SummaryGroupbox.TabIndex = 43
        Me.SummaryGroupbox.TabStop = False
        Me.SummaryGroupbox.Text = "Results"
        Me.SummaryGroupbox.Visible = False
        '
        'txttotvatamt
        '
        Me.txttotvatamt.Location = New System.Drawing.Point(841, 504)
        Me.txttotvatamt.Name = "txttotvatamt"
        Me.txttotvatamt.ReadOnly = True
        Me.txttotvatamt.Size = New System.Drawing.Size(94, 21)
        Me.txttotvatamt.TabIndex = 41
        Me.txttotvatamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(205, 504)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(363, 15)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "These Figures Are on Bill wise. Ledger Can Be Different"
        '
        'txttotamt
        '
        Me.txttotamt.Location = New System.Drawing.Point(941, 504)
        Me.txttotamt.Name = "txttotamt"
        Me.txttotamt.ReadOnly = True
        Me.txttotamt.Size = New System.Drawing.Size(109, 21)
        Me.txttotamt.TabIndex = 29
        Me.txttotamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpaidamt
        '
        Me.txtpaidamt.Location = New System.Drawing.Point(1056, 504)
        Me.txtpaidamt.Name = "txtpaidamt"
        Me.txtpaidamt.ReadOnly = True
        Me.txtpaidamt.Size = New System.Drawing.Size(109, 21)
        Me.txtpaidamt.TabIndex = 28
        Me.txtpaidamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtbalamt
        '
        Me.txtbalamt.Location = New System.Drawing.Point(1171, 504)
        Me.txtbalamt.Name = "txtbalamt"
        Me.txtbalamt.ReadOnly = True
        Me.txtbalamt.Size = New System.Drawing.Size(109, 21)
        Me.txtbalamt.TabIndex = 3
        Me.txtbalamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Slno, Me.Office, Me.SalePartyName, Me.CashMemoNo, Me.Cashmemodate, Me.BillAmount, Me.SaleDiscountAmt, Me.OfferAmount, Me.BillVatAmt, Me.TotalAmount, Me.PaidAmount, Me.BalanceAmt})
        Me.SummaryGrid.Location = New System.Drawing.Point(13, 22)
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.ReadOnly = True
        Me.SummaryGrid.RowHeadersVisible = False
        Me.SummaryGrid.Size = New System.Drawing.Size(1281, 473)
        Me.SummaryGrid.TabIndex = 0
        '
        'Slno
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Slno.DefaultCellStyle = DataGridViewCellStyle1
        Me.Slno.HeaderText = "SL No."
        Me.Slno.Name = "Slno"
        Me.Slno.ReadOnly = True
        Me.Slno.Width = 60
        '
        'Office
        '
        Me.Office.HeaderText = "Office"
        Me.Office.Name = "Office"
        Me.Office.ReadOnly = True
        '
        'SalePartyName
        '
        Me.SalePartyName.HeaderText = "Party Name"
        Me.SalePartyName.Name = "SalePartyName"
        Me.SalePartyName.ReadOnly = True
        Me.SalePartyName.Width = 150
        '
        'CashMemoNo
        '
        Me.CashMemoNo.HeaderText = "Cash Memo No."
        Me.CashMemoNo.Name = "CashMemoNo"
        Me.CashMemoNo.ReadOnly = True
        Me.CashMemoNo.Width = 150
        '
        'Cashmemodate
        '
        Me.Cashmemodate.HeaderText = "Cash Memo Date"
        Me.Cashmemodate.Name = "Cashmemodate"
        Me.Cashmemodate.ReadOnly = True
        Me.Cashmemodate.Width = 80
        '
        'BillAmount
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BillAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.BillAmount.HeaderText = "Bill Amount"
        Me.BillAmount.Name = "BillAmount"
        Me.BillAmount.ReadOnly = True
        '
        'SaleDiscountAmt
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SaleDiscountAmt.DefaultCellStyle = DataGridViewCellStyle3
        Me.SaleDiscountAmt.HeaderText = "Discount Amt"
        Me.SaleDiscountAmt.Name = "SaleDiscountAmt"
        Me.SaleDiscountAmt.ReadOnly = True
        '
        'OfferAmount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OfferAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.OfferAmount.HeaderText = "Offer Disc. Amount"
        Me.OfferAmount.Name = "OfferAmount"
        Me.OfferAmount.ReadOnly = True
        '
        'BillVatAmt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BillVatAmt.DefaultCellStyle = DataGridViewCellStyle5
        Me.BillVatAmt.HeaderText = "Vat Amt"
        Me.BillVatAmt.Name = "BillVatAmt"
        Me.BillVatAmt.ReadOnly = True
        '
        'TotalAmount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalAmount.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalAmount.HeaderText = "Total Amount"
        Me.TotalAmount.Name = "TotalAmount"
        Me.TotalAmount.ReadOnly = True
        '
        'PaidAmount
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PaidAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.PaidAmount.HeaderText = "Paid Amount"
        Me.PaidAmount.Name = "PaidAmount"
        Me.PaidAmount.ReadOnly = True
        '
        'BalanceAmt
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BalanceAmt.DefaultCellStyle = DataGridViewCellStyle8
        Me.BalanceAmt.HeaderText = "Balance Amount"
        Me.BalanceAmt.Name = "BalanceAmt"
        Me.BalanceAmt.ReadOnly = True
        '
        'DetailGroupBox
        '
        Me.DetailGroupBox.Controls.Add(Me.txtunittotal)
        Me.DetailGroupBox.Controls.Add(Me.Detailgrid)
        Me.DetailGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGroupBox.Location = New System.Drawing.Point(12, 139)
        Me.DetailGroupBox.Name = "DetailGroupBox"
        Me.DetailGroupBox.Size = New System.Drawing.Size(1308, 561)
        Me.DetailGroupBox.TabIndex = 44
        Me.DetailGroupBox.TabStop = False
        Me.DetailGroupBox.Text = "Results"
        Me.DetailGroupBox.Visible = False
        '
        'txtunittotal
        '
        Me.txtunittotal.Location = New System.Drawing.Point(1094, 532)
        Me.txtunittotal.Name = "txtunittotal"
        Me.txtunittotal.ReadOnly = True
        Me.txtunittotal.Size = New System.Drawing.Size(185, 21)
        Me.txtunittotal.TabIndex = 2
        Me.txtunittotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Detailgrid
        '
        Me.Detailgrid.AllowUserToAddRows = False
        Me.Detailgrid.AllowUserToDeleteRows = False
        Me.Detailgrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.Detailgrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Detailgrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Office1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.SL_NO, Me.ReceiptDate, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.YNVat, Me.VatPerc, Me.VatAmt, Me.DataGridViewTextBoxColumn7})
        Me.Detailgrid.Location = New System.Drawing.Point(6, 27)
        Me.Detailgrid.Name = "Detailgrid"
        Me.Detailgrid.ReadOnly = True
        Me.Detailgrid.RowHeadersVisible = False
        Me.Detailgrid.Size = New System.Drawing.Size(1273, 499)
        Me.Detailgrid.TabIndex = 1
        '
        'Office1
        '
        Me.Office1.HeaderText = "Office"
        Me.Office1.Name = "Office1"
        Me.Office1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Party Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cash Memo No."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "CasH Memo Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'SL_NO
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SL_NO.DefaultCellStyle = DataGridViewCellStyle9
        Me.SL_NO.HeaderText = "SL No"
        Me.SL_NO.Name = "SL_NO"
        Me.SL_NO.ReadOnly = True
        Me.SL_NO.Width = 60
        '
        'ReceiptDate
        '
        Me.ReceiptDate.HeaderText = "Product Name"
        Me.ReceiptDate.Name = "ReceiptDate"
        Me.ReceiptDate.ReadOnly = True
        Me.ReceiptDate.Width = 250
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn5.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn6.HeaderText = "Sale Unit Price"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'YNVat
        '
        Me.YNVat.HeaderText = "YN Vat"
        Me.YNVat.Name = "YNVat"
        Me.YNVat.ReadOnly = True
        Me.YNVat.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.YNVat.Width = 60
        '
        'VatPerc
        '
        Me.VatPerc.HeaderText = "VatPerc"
        Me.VatPerc.Name = "VatPerc"
        Me.VatPerc.ReadOnly = True
        Me.VatPerc.Width = 60
        '
        'VatAmt
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VatAmt.DefaultCellStyle = DataGridViewCellStyle12
        Me.VatAmt.HeaderText = "VatAmt"
        Me.VatAmt.Name = "VatAmt"
        Me.VatAmt.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn7.HeaderText = "Unit Total"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'ChallanReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1334, 737)
        Me.Controls.Add(Me.DetailGroupBox)
        Me.Controls.Add(Me.SummaryGroupbox)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ChallanReport"
        Me.Text = "ChallanReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SummaryGroupbox.ResumeLayout(False)
        Me.SummaryGroupbox.PerformLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailGroupBox.ResumeLayout(False)
        Me.DetailGroupBox.PerformLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbuserid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnparticularuser As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnallusers As System.Windows.Forms.RadioButton
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnparticular As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnall As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbcashmemoid As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dttodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtfromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbwholesaleid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtndetail As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsummary As System.Windows.Forms.RadioButton
    Friend WithEvents SummaryGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents txttotvatamt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttotamt As System.Windows.Forms.TextBox
    Friend WithEvents txtpaidamt As System.Windows.Forms.TextBox
    Friend WithEvents txtbalamt As System.Windows.Forms.TextBox
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Slno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalePartyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CashMemoNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cashmemodate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaleDiscountAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillVatAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtunittotal As System.Windows.Forms.TextBox
    Friend WithEvents Detailgrid As System.Windows.Forms.DataGridView
    Friend WithEvents Office1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SL_NO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNVat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VatPerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VatAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
