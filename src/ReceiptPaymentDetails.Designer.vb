<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReceiptPaymentDetails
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
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.GrpSaleParty = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbcashmemoid = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbsaleParty = New System.Windows.Forms.ComboBox()
        Me.GrpPurchaseparty = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbinvno = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbpurchaseParty = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbtnAll = New System.Windows.Forms.RadioButton()
        Me.rdbtnparticular = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbtnpayments = New System.Windows.Forms.RadioButton()
        Me.rdbtnreceipts = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Party = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chqnumb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChqDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RTGS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Transdt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rdbtnsearch = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdbtncheque = New System.Windows.Forms.RadioButton()
        Me.txtchequeno = New System.Windows.Forms.TextBox()
        Me.txtneft = New System.Windows.Forms.TextBox()
        Me.rdbtnneft = New System.Windows.Forms.RadioButton()
        Me.rdbtnbank = New System.Windows.Forms.RadioButton()
        Me.cmbbankname = New System.Windows.Forms.ComboBox()
        Me.rdbtnpaysearch = New System.Windows.Forms.RadioButton()
        Me.rdbtnsalesearch = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GrpSaleParty.SuspendLayout()
        Me.GrpPurchaseparty.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1, 31)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 40
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1, 3)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 39
        Me.txtUsrId.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(1040, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 15)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Receipt And Payment Details"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.GrpSaleParty)
        Me.GroupBox1.Controls.Add(Me.GrpPurchaseparty)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(114, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1036, 174)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(889, 79)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 59
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(889, 54)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 58
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(889, 26)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 57
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'GrpSaleParty
        '
        Me.GrpSaleParty.Controls.Add(Me.Label3)
        Me.GrpSaleParty.Controls.Add(Me.cmbcashmemoid)
        Me.GrpSaleParty.Controls.Add(Me.Label2)
        Me.GrpSaleParty.Controls.Add(Me.cmbsaleParty)
        Me.GrpSaleParty.Location = New System.Drawing.Point(246, 64)
        Me.GrpSaleParty.Name = "GrpSaleParty"
        Me.GrpSaleParty.Size = New System.Drawing.Size(626, 44)
        Me.GrpSaleParty.TabIndex = 6
        Me.GrpSaleParty.TabStop = False
        Me.GrpSaleParty.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(301, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Cash Memo No."
        '
        'cmbcashmemoid
        '
        Me.cmbcashmemoid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbcashmemoid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcashmemoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcashmemoid.FormattingEnabled = True
        Me.cmbcashmemoid.Location = New System.Drawing.Point(403, 10)
        Me.cmbcashmemoid.Name = "cmbcashmemoid"
        Me.cmbcashmemoid.Size = New System.Drawing.Size(211, 23)
        Me.cmbcashmemoid.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Party Name"
        '
        'cmbsaleParty
        '
        Me.cmbsaleParty.FormattingEnabled = True
        Me.cmbsaleParty.Location = New System.Drawing.Point(83, 16)
        Me.cmbsaleParty.Name = "cmbsaleParty"
        Me.cmbsaleParty.Size = New System.Drawing.Size(211, 21)
        Me.cmbsaleParty.TabIndex = 0
        '
        'GrpPurchaseparty
        '
        Me.GrpPurchaseparty.Controls.Add(Me.Label10)
        Me.GrpPurchaseparty.Controls.Add(Me.cmbinvno)
        Me.GrpPurchaseparty.Controls.Add(Me.Label1)
        Me.GrpPurchaseparty.Controls.Add(Me.cmbpurchaseParty)
        Me.GrpPurchaseparty.Location = New System.Drawing.Point(246, 16)
        Me.GrpPurchaseparty.Name = "GrpPurchaseparty"
        Me.GrpPurchaseparty.Size = New System.Drawing.Size(626, 44)
        Me.GrpPurchaseparty.TabIndex = 4
        Me.GrpPurchaseparty.TabStop = False
        Me.GrpPurchaseparty.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(320, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Invoice No."
        '
        'cmbinvno
        '
        Me.cmbinvno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbinvno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbinvno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbinvno.FormattingEnabled = True
        Me.cmbinvno.Location = New System.Drawing.Point(403, 14)
        Me.cmbinvno.Name = "cmbinvno"
        Me.cmbinvno.Size = New System.Drawing.Size(211, 23)
        Me.cmbinvno.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Party Name"
        '
        'cmbpurchaseParty
        '
        Me.cmbpurchaseParty.FormattingEnabled = True
        Me.cmbpurchaseParty.Location = New System.Drawing.Point(83, 16)
        Me.cmbpurchaseParty.Name = "cmbpurchaseParty"
        Me.cmbpurchaseParty.Size = New System.Drawing.Size(211, 21)
        Me.cmbpurchaseParty.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbtnAll)
        Me.GroupBox3.Controls.Add(Me.rdbtnparticular)
        Me.GroupBox3.Location = New System.Drawing.Point(132, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(102, 59)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'rdbtnAll
        '
        Me.rdbtnAll.AutoSize = True
        Me.rdbtnAll.Location = New System.Drawing.Point(6, 13)
        Me.rdbtnAll.Name = "rdbtnAll"
        Me.rdbtnAll.Size = New System.Drawing.Size(39, 17)
        Me.rdbtnAll.TabIndex = 0
        Me.rdbtnAll.TabStop = True
        Me.rdbtnAll.Text = "All"
        Me.rdbtnAll.UseVisualStyleBackColor = True
        '
        'rdbtnparticular
        '
        Me.rdbtnparticular.AutoSize = True
        Me.rdbtnparticular.Location = New System.Drawing.Point(6, 36)
        Me.rdbtnparticular.Name = "rdbtnparticular"
        Me.rdbtnparticular.Size = New System.Drawing.Size(79, 17)
        Me.rdbtnparticular.TabIndex = 1
        Me.rdbtnparticular.TabStop = True
        Me.rdbtnparticular.Text = "Particular"
        Me.rdbtnparticular.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbtnsearch)
        Me.GroupBox2.Controls.Add(Me.rdbtnpayments)
        Me.GroupBox2.Controls.Add(Me.rdbtnreceipts)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(102, 89)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'rdbtnpayments
        '
        Me.rdbtnpayments.AutoSize = True
        Me.rdbtnpayments.Location = New System.Drawing.Point(6, 13)
        Me.rdbtnpayments.Name = "rdbtnpayments"
        Me.rdbtnpayments.Size = New System.Drawing.Size(79, 17)
        Me.rdbtnpayments.TabIndex = 0
        Me.rdbtnpayments.TabStop = True
        Me.rdbtnpayments.Text = "Payments"
        Me.rdbtnpayments.UseVisualStyleBackColor = True
        '
        'rdbtnreceipts
        '
        Me.rdbtnreceipts.AutoSize = True
        Me.rdbtnreceipts.Location = New System.Drawing.Point(6, 36)
        Me.rdbtnreceipts.Name = "rdbtnreceipts"
        Me.rdbtnreceipts.Size = New System.Drawing.Size(75, 17)
        Me.rdbtnreceipts.TabIndex = 1
        Me.rdbtnreceipts.TabStop = True
        Me.rdbtnreceipts.Text = "Receipts"
        Me.rdbtnreceipts.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DataGridView)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(32, 211)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1221, 426)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Details"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Office, Me.Party, Me.Number, Me.Date1, Me.Mode, Me.Amount, Me.Chqnumb, Me.ChqDate, Me.BankName, Me.RTGS, Me.Transdt, Me.Desc, Me.modeid})
        Me.DataGridView.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1209, 401)
        Me.DataGridView.TabIndex = 0
        '
        'Office
        '
        Me.Office.HeaderText = "Office"
        Me.Office.Name = "Office"
        Me.Office.ReadOnly = True
        '
        'Party
        '
        Me.Party.HeaderText = "Party Name"
        Me.Party.Name = "Party"
        Me.Party.ReadOnly = True
        '
        'Number
        '
        Me.Number.HeaderText = "Number"
        Me.Number.Name = "Number"
        Me.Number.ReadOnly = True
        '
        'Date1
        '
        Me.Date1.HeaderText = "Payment/ Receipt Date"
        Me.Date1.Name = "Date1"
        Me.Date1.ReadOnly = True
        Me.Date1.Width = 80
        '
        'Mode
        '
        Me.Mode.HeaderText = "Mode"
        Me.Mode.Name = "Mode"
        Me.Mode.ReadOnly = True
        Me.Mode.Width = 80
        '
        'Amount
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle1
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        '
        'Chqnumb
        '
        Me.Chqnumb.HeaderText = "Cheque No."
        Me.Chqnumb.Name = "Chqnumb"
        Me.Chqnumb.ReadOnly = True
        Me.Chqnumb.Width = 80
        '
        'ChqDate
        '
        Me.ChqDate.HeaderText = "Cheque Date"
        Me.ChqDate.Name = "ChqDate"
        Me.ChqDate.ReadOnly = True
        Me.ChqDate.Width = 60
        '
        'BankName
        '
        Me.BankName.HeaderText = "Bank Name"
        Me.BankName.Name = "BankName"
        Me.BankName.ReadOnly = True
        '
        'RTGS
        '
        Me.RTGS.HeaderText = "Transact. Code"
        Me.RTGS.Name = "RTGS"
        Me.RTGS.ReadOnly = True
        '
        'Transdt
        '
        Me.Transdt.HeaderText = "Trans. Date"
        Me.Transdt.Name = "Transdt"
        Me.Transdt.ReadOnly = True
        Me.Transdt.Width = 60
        '
        'Desc
        '
        Me.Desc.HeaderText = "Description"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        '
        'modeid
        '
        Me.modeid.HeaderText = "modeid"
        Me.modeid.Name = "modeid"
        Me.modeid.ReadOnly = True
        Me.modeid.Visible = False
        '
        'rdbtnsearch
        '
        Me.rdbtnsearch.AutoSize = True
        Me.rdbtnsearch.Location = New System.Drawing.Point(6, 59)
        Me.rdbtnsearch.Name = "rdbtnsearch"
        Me.rdbtnsearch.Size = New System.Drawing.Size(65, 17)
        Me.rdbtnsearch.TabIndex = 2
        Me.rdbtnsearch.TabStop = True
        Me.rdbtnsearch.Text = "Search"
        Me.rdbtnsearch.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.cmbbankname)
        Me.GroupBox5.Controls.Add(Me.rdbtnbank)
        Me.GroupBox5.Controls.Add(Me.txtneft)
        Me.GroupBox5.Controls.Add(Me.rdbtnneft)
        Me.GroupBox5.Controls.Add(Me.txtchequeno)
        Me.GroupBox5.Controls.Add(Me.rdbtncheque)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 114)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(971, 48)
        Me.GroupBox5.TabIndex = 60
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Search Criteria"
        '
        'rdbtncheque
        '
        Me.rdbtncheque.AutoSize = True
        Me.rdbtncheque.Location = New System.Drawing.Point(182, 20)
        Me.rdbtncheque.Name = "rdbtncheque"
        Me.rdbtncheque.Size = New System.Drawing.Size(110, 17)
        Me.rdbtncheque.TabIndex = 0
        Me.rdbtncheque.TabStop = True
        Me.rdbtncheque.Text = "By Cheque No."
        Me.rdbtncheque.UseVisualStyleBackColor = True
        '
        'txtchequeno
        '
        Me.txtchequeno.Location = New System.Drawing.Point(296, 19)
        Me.txtchequeno.Name = "txtchequeno"
        Me.txtchequeno.Size = New System.Drawing.Size(100, 20)
        Me.txtchequeno.TabIndex = 1
        '
        'txtneft
        '
        Me.txtneft.Location = New System.Drawing.Point(523, 19)
        Me.txtneft.Name = "txtneft"
        Me.txtneft.Size = New System.Drawing.Size(177, 20)
        Me.txtneft.TabIndex = 3
        '
        'rdbtnneft
        '
        Me.rdbtnneft.AutoSize = True
        Me.rdbtnneft.Location = New System.Drawing.Point(404, 20)
        Me.rdbtnneft.Name = "rdbtnneft"
        Me.rdbtnneft.Size = New System.Drawing.Size(115, 17)
        Me.rdbtnneft.TabIndex = 2
        Me.rdbtnneft.TabStop = True
        Me.rdbtnneft.Text = "By NEFT/RTGS"
        Me.rdbtnneft.UseVisualStyleBackColor = True
        '
        'rdbtnbank
        '
        Me.rdbtnbank.AutoSize = True
        Me.rdbtnbank.Location = New System.Drawing.Point(711, 20)
        Me.rdbtnbank.Name = "rdbtnbank"
        Me.rdbtnbank.Size = New System.Drawing.Size(72, 17)
        Me.rdbtnbank.TabIndex = 4
        Me.rdbtnbank.TabStop = True
        Me.rdbtnbank.Text = "By Bank"
        Me.rdbtnbank.UseVisualStyleBackColor = True
        '
        'cmbbankname
        '
        Me.cmbbankname.FormattingEnabled = True
        Me.cmbbankname.Location = New System.Drawing.Point(792, 19)
        Me.cmbbankname.Name = "cmbbankname"
        Me.cmbbankname.Size = New System.Drawing.Size(161, 21)
        Me.cmbbankname.TabIndex = 5
        '
        'rdbtnpaysearch
        '
        Me.rdbtnpaysearch.AutoSize = True
        Me.rdbtnpaysearch.Location = New System.Drawing.Point(6, 9)
        Me.rdbtnpaysearch.Name = "rdbtnpaysearch"
        Me.rdbtnpaysearch.Size = New System.Drawing.Size(79, 17)
        Me.rdbtnpaysearch.TabIndex = 3
        Me.rdbtnpaysearch.TabStop = True
        Me.rdbtnpaysearch.Text = "Payments"
        Me.rdbtnpaysearch.UseVisualStyleBackColor = True
        '
        'rdbtnsalesearch
        '
        Me.rdbtnsalesearch.AutoSize = True
        Me.rdbtnsalesearch.Location = New System.Drawing.Point(83, 9)
        Me.rdbtnsalesearch.Name = "rdbtnsalesearch"
        Me.rdbtnsalesearch.Size = New System.Drawing.Size(75, 17)
        Me.rdbtnsalesearch.TabIndex = 3
        Me.rdbtnsalesearch.TabStop = True
        Me.rdbtnsalesearch.Text = "Receipts"
        Me.rdbtnsalesearch.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rdbtnsalesearch)
        Me.GroupBox6.Controls.Add(Me.rdbtnpaysearch)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(165, 31)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        '
        'ReceiptPaymentDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1265, 668)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "ReceiptPaymentDetails"
        Me.Text = "ReceiptPaymentDetails"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GrpSaleParty.ResumeLayout(False)
        Me.GrpSaleParty.PerformLayout()
        Me.GrpPurchaseparty.ResumeLayout(False)
        Me.GrpPurchaseparty.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnreceipts As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnpayments As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnparticular As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpPurchaseparty As System.Windows.Forms.GroupBox
    Friend WithEvents cmbpurchaseParty As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrpSaleParty As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbsaleParty As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbinvno As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbcashmemoid As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Party As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chqnumb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RTGS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Transdt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtchequeno As System.Windows.Forms.TextBox
    Friend WithEvents rdbtncheque As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsearch As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsalesearch As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnpaysearch As System.Windows.Forms.RadioButton
    Friend WithEvents cmbbankname As System.Windows.Forms.ComboBox
    Friend WithEvents rdbtnbank As System.Windows.Forms.RadioButton
    Friend WithEvents txtneft As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnneft As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
End Class
