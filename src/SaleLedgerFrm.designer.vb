<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaleLedgerFrm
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dttodate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtfromdate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbtndetail = New System.Windows.Forms.RadioButton()
        Me.rdbtnsummary = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbtnparticular = New System.Windows.Forms.RadioButton()
        Me.rdbtnAll = New System.Windows.Forms.RadioButton()
        Me.SummaryGroupbox = New System.Windows.Forms.GroupBox()
        Me.txtsumdue = New System.Windows.Forms.TextBox()
        Me.txtsumpaid = New System.Windows.Forms.TextBox()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.Slno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalePartyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CashMemoNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cashmemodate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaleDiscountAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalanceAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtsumbill = New System.Windows.Forms.TextBox()
        Me.txtsumdisc = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.DetailGroupBox = New System.Windows.Forms.GroupBox()
        Me.txtsumdue1 = New System.Windows.Forms.TextBox()
        Me.txtsumpaid1 = New System.Windows.Forms.TextBox()
        Me.txtsumbill1 = New System.Windows.Forms.TextBox()
        Me.txtsumdisc1 = New System.Windows.Forms.TextBox()
        Me.Detailgrid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Office1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiptDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SummaryGroupbox.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailGroupBox.SuspendLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dttodate)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtfromdate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(168, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(922, 99)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(798, 70)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 56
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(798, 45)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 55
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(798, 17)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 54
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(578, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "To Date"
        '
        'dttodate
        '
        Me.dttodate.CustomFormat = "dd/MM/yyyy"
        Me.dttodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodate.Location = New System.Drawing.Point(645, 56)
        Me.dttodate.Name = "dttodate"
        Me.dttodate.Size = New System.Drawing.Size(121, 21)
        Me.dttodate.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(561, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "From Date"
        '
        'dtfromdate
        '
        Me.dtfromdate.CustomFormat = "dd/MM/yyyy"
        Me.dtfromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfromdate.Location = New System.Drawing.Point(645, 21)
        Me.dtfromdate.Name = "dtfromdate"
        Me.dtfromdate.Size = New System.Drawing.Size(121, 21)
        Me.dtfromdate.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(374, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Party Name"
        '
        'cmbpartyid
        '
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(293, 47)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(257, 23)
        Me.cmbpartyid.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbtndetail)
        Me.GroupBox3.Controls.Add(Me.rdbtnsummary)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 16)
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbtnparticular)
        Me.GroupBox2.Controls.Add(Me.rdbtnAll)
        Me.GroupBox2.Location = New System.Drawing.Point(148, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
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
        'rdbtnAll
        '
        Me.rdbtnAll.AutoSize = True
        Me.rdbtnAll.Location = New System.Drawing.Point(19, 15)
        Me.rdbtnAll.Name = "rdbtnAll"
        Me.rdbtnAll.Size = New System.Drawing.Size(41, 19)
        Me.rdbtnAll.TabIndex = 0
        Me.rdbtnAll.TabStop = True
        Me.rdbtnAll.Text = "All"
        Me.rdbtnAll.UseVisualStyleBackColor = True
        '
        'SummaryGroupbox
        '
        Me.SummaryGroupbox.Controls.Add(Me.txtsumdue)
        Me.SummaryGroupbox.Controls.Add(Me.txtsumpaid)
        Me.SummaryGroupbox.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroupbox.Controls.Add(Me.txtsumbill)
        Me.SummaryGroupbox.Controls.Add(Me.txtsumdisc)
        Me.SummaryGroupbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroupbox.Location = New System.Drawing.Point(92, 119)
        Me.SummaryGroupbox.Name = "SummaryGroupbox"
        Me.SummaryGroupbox.Size = New System.Drawing.Size(1097, 561)
        Me.SummaryGroupbox.TabIndex = 1
        Me.SummaryGroupbox.TabStop = False
        Me.SummaryGroupbox.Text = "Results"
        Me.SummaryGroupbox.Visible = False
        '
        'txtsumdue
        '
        Me.txtsumdue.Location = New System.Drawing.Point(963, 511)
        Me.txtsumdue.Name = "txtsumdue"
        Me.txtsumdue.ReadOnly = True
        Me.txtsumdue.Size = New System.Drawing.Size(113, 21)
        Me.txtsumdue.TabIndex = 5
        Me.txtsumdue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsumpaid
        '
        Me.txtsumpaid.Location = New System.Drawing.Point(841, 512)
        Me.txtsumpaid.Name = "txtsumpaid"
        Me.txtsumpaid.ReadOnly = True
        Me.txtsumpaid.Size = New System.Drawing.Size(113, 21)
        Me.txtsumpaid.TabIndex = 4
        Me.txtsumpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Slno, Me.Office, Me.SalePartyName, Me.CashMemoNo, Me.Cashmemodate, Me.BillAmount, Me.SaleDiscountAmt, Me.PaidAmount, Me.BalanceAmt})
        Me.SummaryGrid.Location = New System.Drawing.Point(13, 32)
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.ReadOnly = True
        Me.SummaryGrid.RowHeadersVisible = False
        Me.SummaryGrid.Size = New System.Drawing.Size(1069, 473)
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
        Me.SalePartyName.Width = 250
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
        Me.SaleDiscountAmt.HeaderText = "Sale Discount Amt"
        Me.SaleDiscountAmt.Name = "SaleDiscountAmt"
        Me.SaleDiscountAmt.ReadOnly = True
        '
        'PaidAmount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PaidAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.PaidAmount.HeaderText = "Paid Amount"
        Me.PaidAmount.Name = "PaidAmount"
        Me.PaidAmount.ReadOnly = True
        '
        'BalanceAmt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BalanceAmt.DefaultCellStyle = DataGridViewCellStyle5
        Me.BalanceAmt.HeaderText = "Balance Amount"
        Me.BalanceAmt.Name = "BalanceAmt"
        Me.BalanceAmt.ReadOnly = True
        '
        'txtsumbill
        '
        Me.txtsumbill.Location = New System.Drawing.Point(601, 512)
        Me.txtsumbill.Name = "txtsumbill"
        Me.txtsumbill.ReadOnly = True
        Me.txtsumbill.Size = New System.Drawing.Size(113, 21)
        Me.txtsumbill.TabIndex = 2
        Me.txtsumbill.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsumdisc
        '
        Me.txtsumdisc.Location = New System.Drawing.Point(722, 512)
        Me.txtsumdisc.Name = "txtsumdisc"
        Me.txtsumdisc.ReadOnly = True
        Me.txtsumdisc.Size = New System.Drawing.Size(113, 21)
        Me.txtsumdisc.TabIndex = 3
        Me.txtsumdisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(36, 15)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 21
        Me.txtUsrId.Visible = False
        '
        'DetailGroupBox
        '
        Me.DetailGroupBox.Controls.Add(Me.txtsumdue1)
        Me.DetailGroupBox.Controls.Add(Me.txtsumpaid1)
        Me.DetailGroupBox.Controls.Add(Me.txtsumbill1)
        Me.DetailGroupBox.Controls.Add(Me.txtsumdisc1)
        Me.DetailGroupBox.Controls.Add(Me.Detailgrid)
        Me.DetailGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGroupBox.Location = New System.Drawing.Point(36, 139)
        Me.DetailGroupBox.Name = "DetailGroupBox"
        Me.DetailGroupBox.Size = New System.Drawing.Size(1199, 591)
        Me.DetailGroupBox.TabIndex = 22
        Me.DetailGroupBox.TabStop = False
        Me.DetailGroupBox.Text = "Results"
        Me.DetailGroupBox.Visible = False
        '
        'txtsumdue1
        '
        Me.txtsumdue1.Location = New System.Drawing.Point(1055, 541)
        Me.txtsumdue1.Name = "txtsumdue1"
        Me.txtsumdue1.ReadOnly = True
        Me.txtsumdue1.Size = New System.Drawing.Size(113, 21)
        Me.txtsumdue1.TabIndex = 9
        Me.txtsumdue1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtsumdue1.Visible = False
        '
        'txtsumpaid1
        '
        Me.txtsumpaid1.Location = New System.Drawing.Point(933, 542)
        Me.txtsumpaid1.Name = "txtsumpaid1"
        Me.txtsumpaid1.ReadOnly = True
        Me.txtsumpaid1.Size = New System.Drawing.Size(113, 21)
        Me.txtsumpaid1.TabIndex = 8
        Me.txtsumpaid1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsumbill1
        '
        Me.txtsumbill1.Location = New System.Drawing.Point(693, 542)
        Me.txtsumbill1.Name = "txtsumbill1"
        Me.txtsumbill1.ReadOnly = True
        Me.txtsumbill1.Size = New System.Drawing.Size(113, 21)
        Me.txtsumbill1.TabIndex = 6
        Me.txtsumbill1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsumdisc1
        '
        Me.txtsumdisc1.Location = New System.Drawing.Point(814, 542)
        Me.txtsumdisc1.Name = "txtsumdisc1"
        Me.txtsumdisc1.ReadOnly = True
        Me.txtsumdisc1.Size = New System.Drawing.Size(113, 21)
        Me.txtsumdisc1.TabIndex = 7
        Me.txtsumdisc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Detailgrid
        '
        Me.Detailgrid.AllowUserToAddRows = False
        Me.Detailgrid.AllowUserToDeleteRows = False
        Me.Detailgrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.Detailgrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Detailgrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Office1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.ReceiptDate, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.Detailgrid.Location = New System.Drawing.Point(6, 20)
        Me.Detailgrid.Name = "Detailgrid"
        Me.Detailgrid.ReadOnly = True
        Me.Detailgrid.RowHeadersVisible = False
        Me.Detailgrid.Size = New System.Drawing.Size(1177, 515)
        Me.Detailgrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.HeaderText = "SL No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 60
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
        Me.DataGridViewTextBoxColumn2.Width = 250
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
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cash Memo Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'ReceiptDate
        '
        Me.ReceiptDate.HeaderText = "Receipt Date"
        Me.ReceiptDate.Name = "ReceiptDate"
        Me.ReceiptDate.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bill Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = "Sale Discount Amt"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Paid Amount"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn8.HeaderText = "Due Amount"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(36, 43)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 39
        Me.txtofficeid.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(1096, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 15)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Sale Party Ledger"
        '
        'SaleLedgerFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1280, 742)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.DetailGroupBox)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.SummaryGroupbox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "SaleLedgerFrm"
        Me.Text = "SaleLedgerFrm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SummaryGroupbox.ResumeLayout(False)
        Me.SummaryGroupbox.PerformLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailGroupBox.ResumeLayout(False)
        Me.DetailGroupBox.PerformLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtndetail As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsummary As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnparticular As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dttodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtfromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents SummaryGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents DetailGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Detailgrid As System.Windows.Forms.DataGridView
    Friend WithEvents txtsumdue As System.Windows.Forms.TextBox
    Friend WithEvents txtsumpaid As System.Windows.Forms.TextBox
    Friend WithEvents txtsumdisc As System.Windows.Forms.TextBox
    Friend WithEvents txtsumbill As System.Windows.Forms.TextBox
    Friend WithEvents txtsumdue1 As System.Windows.Forms.TextBox
    Friend WithEvents txtsumpaid1 As System.Windows.Forms.TextBox
    Friend WithEvents txtsumbill1 As System.Windows.Forms.TextBox
    Friend WithEvents txtsumdisc1 As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Slno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalePartyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CashMemoNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cashmemodate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaleDiscountAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Office1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
