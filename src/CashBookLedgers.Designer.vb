<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CashBookLedgers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CashBookLedgers))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtcrddiff = New System.Windows.Forms.TextBox()
        Me.txtdbtdiff = New System.Windows.Forms.TextBox()
        Me.chkexcel = New System.Windows.Forms.CheckBox()
        Me.txtcrdtotal = New System.Windows.Forms.TextBox()
        Me.txtdbttotal = New System.Windows.Forms.TextBox()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dttodate = New System.Windows.Forms.DateTimePicker()
        Me.dtfordate = New System.Windows.Forms.DateTimePicker()
        Me.cmbledger = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbtndetail = New System.Windows.Forms.RadioButton()
        Me.rdbtnsummary = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbtnparticular = New System.Windows.Forms.RadioButton()
        Me.rdbtnall = New System.Windows.Forms.RadioButton()
        Me.prdReport = New System.Windows.Forms.PrintDialog()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ledgername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Naration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateofTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Voucher = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(12, 12)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 32
        Me.txtUsrId.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txtcrddiff)
        Me.GroupBox4.Controls.Add(Me.txtdbtdiff)
        Me.GroupBox4.Controls.Add(Me.chkexcel)
        Me.GroupBox4.Controls.Add(Me.txtcrdtotal)
        Me.GroupBox4.Controls.Add(Me.txtdbttotal)
        Me.GroupBox4.Controls.Add(Me.btnprint)
        Me.GroupBox4.Controls.Add(Me.DataGridView)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1186, 489)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LedgerDetails"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(633, 413)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Difference"
        Me.Label4.Visible = False
        '
        'txtcrddiff
        '
        Me.txtcrddiff.Enabled = False
        Me.txtcrddiff.Location = New System.Drawing.Point(887, 410)
        Me.txtcrddiff.Name = "txtcrddiff"
        Me.txtcrddiff.Size = New System.Drawing.Size(143, 21)
        Me.txtcrddiff.TabIndex = 23
        Me.txtcrddiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtcrddiff.Visible = False
        '
        'txtdbtdiff
        '
        Me.txtdbtdiff.Enabled = False
        Me.txtdbtdiff.Location = New System.Drawing.Point(725, 411)
        Me.txtdbtdiff.Name = "txtdbtdiff"
        Me.txtdbtdiff.Size = New System.Drawing.Size(143, 21)
        Me.txtdbtdiff.TabIndex = 22
        Me.txtdbtdiff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdbtdiff.Visible = False
        '
        'chkexcel
        '
        Me.chkexcel.AutoSize = True
        Me.chkexcel.Location = New System.Drawing.Point(556, 457)
        Me.chkexcel.Name = "chkexcel"
        Me.chkexcel.Size = New System.Drawing.Size(122, 19)
        Me.chkexcel.TabIndex = 21
        Me.chkexcel.Text = "Export to Excel"
        Me.chkexcel.UseVisualStyleBackColor = True
        Me.chkexcel.Visible = False
        '
        'txtcrdtotal
        '
        Me.txtcrdtotal.Enabled = False
        Me.txtcrdtotal.Location = New System.Drawing.Point(887, 379)
        Me.txtcrdtotal.Name = "txtcrdtotal"
        Me.txtcrdtotal.Size = New System.Drawing.Size(143, 21)
        Me.txtcrdtotal.TabIndex = 20
        Me.txtcrdtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdbttotal
        '
        Me.txtdbttotal.Enabled = False
        Me.txtdbttotal.Location = New System.Drawing.Point(725, 380)
        Me.txtdbttotal.Name = "txtdbttotal"
        Me.txtdbttotal.Size = New System.Drawing.Size(143, 21)
        Me.txtdbttotal.TabIndex = 19
        Me.txtdbttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(727, 455)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(75, 23)
        Me.btnprint.TabIndex = 17
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Office, Me.Ledgername, Me.Naration, Me.DateofTransaction, Me.Debit, Me.Credit, Me.Voucher})
        Me.DataGridView.Location = New System.Drawing.Point(13, 20)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1167, 353)
        Me.DataGridView.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dttodate)
        Me.GroupBox1.Controls.Add(Me.dtfordate)
        Me.GroupBox1.Controls.Add(Me.cmbledger)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(187, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(881, 104)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ledger Printing"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(348, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 15)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Select Ledger"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(780, 69)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 12
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(780, 45)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(780, 22)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 10
        Me.btnshow.Text = "Show"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(699, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(594, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "From"
        '
        'dttodate
        '
        Me.dttodate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dttodate.CustomFormat = "dd/MM/yyyy"
        Me.dttodate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dttodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodate.Location = New System.Drawing.Point(680, 44)
        Me.dttodate.Name = "dttodate"
        Me.dttodate.Size = New System.Drawing.Size(94, 21)
        Me.dttodate.TabIndex = 7
        '
        'dtfordate
        '
        Me.dtfordate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtfordate.CustomFormat = "dd/MM/yyyy"
        Me.dtfordate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtfordate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfordate.Location = New System.Drawing.Point(574, 45)
        Me.dtfordate.Name = "dtfordate"
        Me.dtfordate.Size = New System.Drawing.Size(94, 21)
        Me.dtfordate.TabIndex = 6
        '
        'cmbledger
        '
        Me.cmbledger.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbledger.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbledger.FormattingEnabled = True
        Me.cmbledger.Location = New System.Drawing.Point(280, 46)
        Me.cmbledger.Name = "cmbledger"
        Me.cmbledger.Size = New System.Drawing.Size(288, 23)
        Me.cmbledger.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbtndetail)
        Me.GroupBox3.Controls.Add(Me.rdbtnsummary)
        Me.GroupBox3.Location = New System.Drawing.Point(141, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(122, 63)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'rdbtndetail
        '
        Me.rdbtndetail.AutoSize = True
        Me.rdbtndetail.Location = New System.Drawing.Point(16, 37)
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
        Me.rdbtnsummary.Location = New System.Drawing.Point(16, 12)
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
        Me.GroupBox2.Controls.Add(Me.rdbtnall)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(122, 64)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'rdbtnparticular
        '
        Me.rdbtnparticular.AutoSize = True
        Me.rdbtnparticular.Location = New System.Drawing.Point(16, 37)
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
        Me.rdbtnall.Location = New System.Drawing.Point(16, 12)
        Me.rdbtnall.Name = "rdbtnall"
        Me.rdbtnall.Size = New System.Drawing.Size(97, 19)
        Me.rdbtnall.TabIndex = 0
        Me.rdbtnall.TabStop = True
        Me.rdbtnall.Text = "All Ledgers"
        Me.rdbtnall.UseVisualStyleBackColor = True
        '
        'prdReport
        '
        Me.prdReport.UseEXDialog = True
        '
        'Pdcreport
        '
        '
        'dlgPreview
        '
        Me.dlgPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPreview.Document = Me.Pdcreport
        Me.dlgPreview.Enabled = True
        Me.dlgPreview.Icon = CType(resources.GetObject("dlgPreview.Icon"), System.Drawing.Icon)
        Me.dlgPreview.Name = "dlgPreview"
        Me.dlgPreview.Visible = False
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(12, 38)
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
        Me.Label21.Location = New System.Drawing.Point(1074, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(124, 15)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Cash Book Ledger"
        '
        'Office
        '
        Me.Office.HeaderText = "Office"
        Me.Office.Name = "Office"
        Me.Office.ReadOnly = True
        '
        'Ledgername
        '
        Me.Ledgername.HeaderText = "Ledger Particulars"
        Me.Ledgername.Name = "Ledgername"
        Me.Ledgername.ReadOnly = True
        Me.Ledgername.Width = 300
        '
        'Naration
        '
        Me.Naration.HeaderText = "Naration"
        Me.Naration.Name = "Naration"
        Me.Naration.ReadOnly = True
        Me.Naration.Width = 200
        '
        'DateofTransaction
        '
        Me.DateofTransaction.HeaderText = "Transaction Date"
        Me.DateofTransaction.Name = "DateofTransaction"
        Me.DateofTransaction.ReadOnly = True
        '
        'Debit
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Debit.DefaultCellStyle = DataGridViewCellStyle1
        Me.Debit.HeaderText = "Debit Amount"
        Me.Debit.Name = "Debit"
        Me.Debit.ReadOnly = True
        Me.Debit.Width = 150
        '
        'Credit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Credit.DefaultCellStyle = DataGridViewCellStyle2
        Me.Credit.HeaderText = "Credit Amount"
        Me.Credit.Name = "Credit"
        Me.Credit.ReadOnly = True
        Me.Credit.Width = 150
        '
        'Voucher
        '
        Me.Voucher.HeaderText = "Voucher No"
        Me.Voucher.Name = "Voucher"
        Me.Voucher.ReadOnly = True
        Me.Voucher.Width = 135
        '
        'CashBookLedgers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1271, 667)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "CashBookLedgers"
        Me.Text = "CashBookLedgers"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcrddiff As System.Windows.Forms.TextBox
    Friend WithEvents txtdbtdiff As System.Windows.Forms.TextBox
    Friend WithEvents chkexcel As System.Windows.Forms.CheckBox
    Friend WithEvents txtcrdtotal As System.Windows.Forms.TextBox
    Friend WithEvents txtdbttotal As System.Windows.Forms.TextBox
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dttodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtfordate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbledger As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtndetail As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsummary As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnparticular As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnall As System.Windows.Forms.RadioButton
    Friend WithEvents prdReport As System.Windows.Forms.PrintDialog
    Friend WithEvents Pdcreport As System.Drawing.Printing.PrintDocument
    Friend WithEvents dlgPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ledgername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Naration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateofTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Credit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Voucher As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
