<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaleReprint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaleReprint))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.prdReport = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtinvoicedate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbcashmemoid = New System.Windows.Forms.ComboBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtorderdate = New System.Windows.Forms.DateTimePicker()
        Me.dtchallandate = New System.Windows.Forms.DateTimePicker()
        Me.txtordernumb = New System.Windows.Forms.TextBox()
        Me.txtchallannumb = New System.Windows.Forms.TextBox()
        Me.chkorder = New System.Windows.Forms.CheckBox()
        Me.chkchallan = New System.Windows.Forms.CheckBox()
        Me.txtsgcgperc = New System.Windows.Forms.TextBox()
        Me.txttotdiscamt = New System.Windows.Forms.TextBox()
        Me.txtbillvall = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txttotigstamt = New System.Windows.Forms.TextBox()
        Me.txttotcgstamt = New System.Windows.Forms.TextBox()
        Me.txttotsgstamt = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdueamt = New System.Windows.Forms.TextBox()
        Me.txtpaidamount = New System.Windows.Forms.Label()
        Me.txtpaidamt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtorderamt = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtdiscamt = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtorderitmtotal = New System.Windows.Forms.TextBox()
        Me.PrintINVGrid = New System.Windows.Forms.DataGridView()
        Me.godown = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subcategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Itemtot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SgP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.discP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.disca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pctcomplogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PrintINVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctcomplogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(12, 12)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 31
        Me.txtUsrId.Visible = False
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
        'Pdcreport
        '
        '
        'prdReport
        '
        Me.prdReport.UseEXDialog = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtinvoicedate)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbcashmemoid)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(117, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1038, 78)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pull Record"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(947, 46)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 47
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(866, 46)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 46
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(776, 46)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 2
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(765, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Cash Memo Date"
        '
        'dtinvoicedate
        '
        Me.dtinvoicedate.CustomFormat = "dd/MM/yyyy"
        Me.dtinvoicedate.Enabled = False
        Me.dtinvoicedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtinvoicedate.Location = New System.Drawing.Point(888, 20)
        Me.dtinvoicedate.Name = "dtinvoicedate"
        Me.dtinvoicedate.Size = New System.Drawing.Size(121, 20)
        Me.dtinvoicedate.TabIndex = 43
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(436, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Cash Memo No."
        '
        'cmbcashmemoid
        '
        Me.cmbcashmemoid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbcashmemoid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcashmemoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcashmemoid.FormattingEnabled = True
        Me.cmbcashmemoid.Location = New System.Drawing.Point(538, 19)
        Me.cmbcashmemoid.Name = "cmbcashmemoid"
        Me.cmbcashmemoid.Size = New System.Drawing.Size(211, 23)
        Me.cmbcashmemoid.TabIndex = 1
        '
        'cmbpartyid
        '
        Me.cmbpartyid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbpartyid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpartyid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(113, 19)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(312, 23)
        Me.cmbpartyid.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "PARTY NAME"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.txtsgcgperc)
        Me.GroupBox3.Controls.Add(Me.txttotdiscamt)
        Me.GroupBox3.Controls.Add(Me.txtbillvall)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.txttotigstamt)
        Me.GroupBox3.Controls.Add(Me.txttotcgstamt)
        Me.GroupBox3.Controls.Add(Me.txttotsgstamt)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtdueamt)
        Me.GroupBox3.Controls.Add(Me.txtpaidamount)
        Me.GroupBox3.Controls.Add(Me.txtpaidamt)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtorderamt)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtdiscamt)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtorderitmtotal)
        Me.GroupBox3.Controls.Add(Me.PrintINVGrid)
        Me.GroupBox3.Controls.Add(Me.btnPrint)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(117, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(943, 496)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Products Taken for Sale"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(580, 441)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label2.Location = New System.Drawing.Point(1114, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Sale Voucher Reprint"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(12, 36)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 42
        Me.txtofficeid.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtorderdate)
        Me.GroupBox2.Controls.Add(Me.dtchallandate)
        Me.GroupBox2.Controls.Add(Me.txtordernumb)
        Me.GroupBox2.Controls.Add(Me.txtchallannumb)
        Me.GroupBox2.Controls.Add(Me.chkorder)
        Me.GroupBox2.Controls.Add(Me.chkchallan)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(26, 361)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(543, 69)
        Me.GroupBox2.TabIndex = 148
        Me.GroupBox2.TabStop = False
        '
        'dtorderdate
        '
        Me.dtorderdate.CustomFormat = "dd/MM/yyyy"
        Me.dtorderdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtorderdate.Location = New System.Drawing.Point(382, 41)
        Me.dtorderdate.Name = "dtorderdate"
        Me.dtorderdate.Size = New System.Drawing.Size(121, 20)
        Me.dtorderdate.TabIndex = 43
        '
        'dtchallandate
        '
        Me.dtchallandate.CustomFormat = "dd/MM/yyyy"
        Me.dtchallandate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtchallandate.Location = New System.Drawing.Point(382, 14)
        Me.dtchallandate.Name = "dtchallandate"
        Me.dtchallandate.Size = New System.Drawing.Size(121, 20)
        Me.dtchallandate.TabIndex = 42
        '
        'txtordernumb
        '
        Me.txtordernumb.Location = New System.Drawing.Point(154, 41)
        Me.txtordernumb.Name = "txtordernumb"
        Me.txtordernumb.Size = New System.Drawing.Size(199, 20)
        Me.txtordernumb.TabIndex = 3
        '
        'txtchallannumb
        '
        Me.txtchallannumb.Location = New System.Drawing.Point(154, 15)
        Me.txtchallannumb.Name = "txtchallannumb"
        Me.txtchallannumb.Size = New System.Drawing.Size(199, 20)
        Me.txtchallannumb.TabIndex = 2
        '
        'chkorder
        '
        Me.chkorder.AutoSize = True
        Me.chkorder.Location = New System.Drawing.Point(14, 41)
        Me.chkorder.Name = "chkorder"
        Me.chkorder.Size = New System.Drawing.Size(112, 17)
        Me.chkorder.TabIndex = 1
        Me.chkorder.Text = "Order Attached"
        Me.chkorder.UseVisualStyleBackColor = True
        '
        'chkchallan
        '
        Me.chkchallan.AutoSize = True
        Me.chkchallan.Location = New System.Drawing.Point(14, 16)
        Me.chkchallan.Name = "chkchallan"
        Me.chkchallan.Size = New System.Drawing.Size(123, 17)
        Me.chkchallan.TabIndex = 0
        Me.chkchallan.Text = "Challan Attached"
        Me.chkchallan.UseVisualStyleBackColor = True
        '
        'txtsgcgperc
        '
        Me.txtsgcgperc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtsgcgperc.Location = New System.Drawing.Point(111, 323)
        Me.txtsgcgperc.Name = "txtsgcgperc"
        Me.txtsgcgperc.ReadOnly = True
        Me.txtsgcgperc.Size = New System.Drawing.Size(114, 21)
        Me.txtsgcgperc.TabIndex = 147
        Me.txtsgcgperc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtsgcgperc.Visible = False
        '
        'txttotdiscamt
        '
        Me.txttotdiscamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttotdiscamt.Location = New System.Drawing.Point(111, 293)
        Me.txttotdiscamt.Name = "txttotdiscamt"
        Me.txttotdiscamt.ReadOnly = True
        Me.txttotdiscamt.Size = New System.Drawing.Size(114, 21)
        Me.txttotdiscamt.TabIndex = 146
        Me.txttotdiscamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttotdiscamt.Visible = False
        '
        'txtbillvall
        '
        Me.txtbillvall.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbillvall.Location = New System.Drawing.Point(111, 264)
        Me.txtbillvall.Name = "txtbillvall"
        Me.txtbillvall.ReadOnly = True
        Me.txtbillvall.Size = New System.Drawing.Size(114, 21)
        Me.txtbillvall.TabIndex = 145
        Me.txtbillvall.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtbillvall.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(474, 332)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 144
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(474, 303)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 143
        Me.Button2.Text = "Print"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txttotigstamt
        '
        Me.txttotigstamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttotigstamt.Location = New System.Drawing.Point(416, 264)
        Me.txttotigstamt.Name = "txttotigstamt"
        Me.txttotigstamt.ReadOnly = True
        Me.txttotigstamt.Size = New System.Drawing.Size(114, 21)
        Me.txttotigstamt.TabIndex = 142
        Me.txttotigstamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttotigstamt.Visible = False
        '
        'txttotcgstamt
        '
        Me.txttotcgstamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttotcgstamt.Location = New System.Drawing.Point(238, 293)
        Me.txttotcgstamt.Name = "txttotcgstamt"
        Me.txttotcgstamt.ReadOnly = True
        Me.txttotcgstamt.Size = New System.Drawing.Size(114, 21)
        Me.txttotcgstamt.TabIndex = 141
        Me.txttotcgstamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttotcgstamt.Visible = False
        '
        'txttotsgstamt
        '
        Me.txttotsgstamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttotsgstamt.Location = New System.Drawing.Point(238, 264)
        Me.txttotsgstamt.Name = "txttotsgstamt"
        Me.txttotsgstamt.ReadOnly = True
        Me.txttotsgstamt.Size = New System.Drawing.Size(114, 21)
        Me.txttotsgstamt.TabIndex = 140
        Me.txttotsgstamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttotsgstamt.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(632, 405)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 15)
        Me.Label21.TabIndex = 139
        Me.Label21.Text = "Due Amount"
        Me.Label21.Visible = False
        '
        'txtdueamt
        '
        Me.txtdueamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdueamt.Location = New System.Drawing.Point(728, 400)
        Me.txtdueamt.Name = "txtdueamt"
        Me.txtdueamt.ReadOnly = True
        Me.txtdueamt.Size = New System.Drawing.Size(114, 21)
        Me.txtdueamt.TabIndex = 138
        Me.txtdueamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdueamt.Visible = False
        '
        'txtpaidamount
        '
        Me.txtpaidamount.AutoSize = True
        Me.txtpaidamount.Location = New System.Drawing.Point(629, 381)
        Me.txtpaidamount.Name = "txtpaidamount"
        Me.txtpaidamount.Size = New System.Drawing.Size(88, 15)
        Me.txtpaidamount.TabIndex = 137
        Me.txtpaidamount.Text = "Paid Amount"
        Me.txtpaidamount.Visible = False
        '
        'txtpaidamt
        '
        Me.txtpaidamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpaidamt.Location = New System.Drawing.Point(728, 376)
        Me.txtpaidamt.Name = "txtpaidamt"
        Me.txtpaidamt.ReadOnly = True
        Me.txtpaidamt.Size = New System.Drawing.Size(114, 21)
        Me.txtpaidamt.TabIndex = 136
        Me.txtpaidamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtpaidamt.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(586, 356)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(131, 15)
        Me.Label23.TabIndex = 135
        Me.Label23.Text = "Total Order Amount"
        '
        'txtorderamt
        '
        Me.txtorderamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtorderamt.Location = New System.Drawing.Point(728, 351)
        Me.txtorderamt.Name = "txtorderamt"
        Me.txtorderamt.ReadOnly = True
        Me.txtorderamt.Size = New System.Drawing.Size(114, 21)
        Me.txtorderamt.TabIndex = 134
        Me.txtorderamt.TabStop = False
        Me.txtorderamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(654, 290)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 15)
        Me.Label25.TabIndex = 133
        Me.Label25.Text = "Discount"
        '
        'txtdiscamt
        '
        Me.txtdiscamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdiscamt.Location = New System.Drawing.Point(728, 287)
        Me.txtdiscamt.Name = "txtdiscamt"
        Me.txtdiscamt.ReadOnly = True
        Me.txtdiscamt.Size = New System.Drawing.Size(114, 21)
        Me.txtdiscamt.TabIndex = 132
        Me.txtdiscamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(638, 264)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 15)
        Me.Label29.TabIndex = 131
        Me.Label29.Text = "Order Total"
        '
        'txtorderitmtotal
        '
        Me.txtorderitmtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtorderitmtotal.Location = New System.Drawing.Point(728, 259)
        Me.txtorderitmtotal.Name = "txtorderitmtotal"
        Me.txtorderitmtotal.ReadOnly = True
        Me.txtorderitmtotal.Size = New System.Drawing.Size(114, 21)
        Me.txtorderitmtotal.TabIndex = 130
        Me.txtorderitmtotal.TabStop = False
        Me.txtorderitmtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrintINVGrid
        '
        Me.PrintINVGrid.AllowUserToAddRows = False
        Me.PrintINVGrid.AllowUserToDeleteRows = False
        Me.PrintINVGrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.PrintINVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintINVGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.godown, Me.ProductName, Me.Subcategory, Me.Type, Me.Qty, Me.Rate, Me.BillValue, Me.Itemtot, Me.SgP, Me.SGA, Me.CGP, Me.CGA, Me.IGId, Me.IGSP, Me.IGSA, Me.HSN, Me.discP, Me.disca})
        Me.PrintINVGrid.Location = New System.Drawing.Point(26, 20)
        Me.PrintINVGrid.Name = "PrintINVGrid"
        Me.PrintINVGrid.ReadOnly = True
        Me.PrintINVGrid.RowHeadersVisible = False
        Me.PrintINVGrid.Size = New System.Drawing.Size(859, 233)
        Me.PrintINVGrid.TabIndex = 129
        '
        'godown
        '
        Me.godown.HeaderText = "SLno"
        Me.godown.Name = "godown"
        Me.godown.ReadOnly = True
        Me.godown.Width = 120
        '
        'ProductName
        '
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.ReadOnly = True
        Me.ProductName.Width = 200
        '
        'Subcategory
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Subcategory.DefaultCellStyle = DataGridViewCellStyle1
        Me.Subcategory.HeaderText = "Item"
        Me.Subcategory.Name = "Subcategory"
        Me.Subcategory.ReadOnly = True
        Me.Subcategory.Visible = False
        Me.Subcategory.Width = 60
        '
        'Type
        '
        Me.Type.HeaderText = "Unit"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Visible = False
        Me.Type.Width = 60
        '
        'Qty
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle2
        Me.Qty.HeaderText = "Quantity"
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = True
        '
        'Rate
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Rate.DefaultCellStyle = DataGridViewCellStyle3
        Me.Rate.HeaderText = "Rate"
        Me.Rate.Name = "Rate"
        Me.Rate.ReadOnly = True
        '
        'BillValue
        '
        Me.BillValue.HeaderText = "BillValue"
        Me.BillValue.Name = "BillValue"
        Me.BillValue.ReadOnly = True
        '
        'Itemtot
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Itemtot.DefaultCellStyle = DataGridViewCellStyle4
        Me.Itemtot.HeaderText = "Item Total"
        Me.Itemtot.Name = "Itemtot"
        Me.Itemtot.ReadOnly = True
        '
        'SgP
        '
        Me.SgP.HeaderText = "SGp"
        Me.SgP.Name = "SgP"
        Me.SgP.ReadOnly = True
        Me.SgP.Visible = False
        '
        'SGA
        '
        Me.SGA.HeaderText = "SGA"
        Me.SGA.Name = "SGA"
        Me.SGA.ReadOnly = True
        Me.SGA.Visible = False
        '
        'CGP
        '
        Me.CGP.HeaderText = "CGP"
        Me.CGP.Name = "CGP"
        Me.CGP.ReadOnly = True
        Me.CGP.Visible = False
        '
        'CGA
        '
        Me.CGA.HeaderText = "CGA"
        Me.CGA.Name = "CGA"
        Me.CGA.ReadOnly = True
        Me.CGA.Visible = False
        '
        'IGId
        '
        Me.IGId.HeaderText = "IGID"
        Me.IGId.Name = "IGId"
        Me.IGId.ReadOnly = True
        Me.IGId.Visible = False
        '
        'IGSP
        '
        Me.IGSP.HeaderText = "IGSP"
        Me.IGSP.Name = "IGSP"
        Me.IGSP.ReadOnly = True
        Me.IGSP.Visible = False
        '
        'IGSA
        '
        Me.IGSA.HeaderText = "IGSA"
        Me.IGSA.Name = "IGSA"
        Me.IGSA.ReadOnly = True
        Me.IGSA.Visible = False
        '
        'HSN
        '
        Me.HSN.HeaderText = "HSn"
        Me.HSN.Name = "HSN"
        Me.HSN.ReadOnly = True
        Me.HSN.Visible = False
        '
        'discP
        '
        Me.discP.HeaderText = "Discp"
        Me.discP.Name = "discP"
        Me.discP.ReadOnly = True
        Me.discP.Visible = False
        '
        'disca
        '
        Me.disca.HeaderText = "Disca"
        Me.disca.Name = "disca"
        Me.disca.ReadOnly = True
        Me.disca.Visible = False
        '
        'pctcomplogo
        '
        Me.pctcomplogo.Image = CType(resources.GetObject("pctcomplogo.Image"), System.Drawing.Image)
        Me.pctcomplogo.Location = New System.Drawing.Point(1176, 24)
        Me.pctcomplogo.Name = "pctcomplogo"
        Me.pctcomplogo.Size = New System.Drawing.Size(57, 32)
        Me.pctcomplogo.TabIndex = 79
        Me.pctcomplogo.TabStop = False
        '
        'SaleReprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1253, 643)
        Me.Controls.Add(Me.pctcomplogo)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "SaleReprint"
        Me.Text = "SaleReprint"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PrintINVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctcomplogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents dlgPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Pdcreport As System.Drawing.Printing.PrintDocument
    Friend WithEvents prdReport As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtinvoicedate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbcashmemoid As System.Windows.Forms.ComboBox
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtorderdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtchallandate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtordernumb As System.Windows.Forms.TextBox
    Friend WithEvents txtchallannumb As System.Windows.Forms.TextBox
    Friend WithEvents chkorder As System.Windows.Forms.CheckBox
    Friend WithEvents chkchallan As System.Windows.Forms.CheckBox
    Friend WithEvents txtsgcgperc As System.Windows.Forms.TextBox
    Friend WithEvents txttotdiscamt As System.Windows.Forms.TextBox
    Friend WithEvents txtbillvall As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txttotigstamt As System.Windows.Forms.TextBox
    Friend WithEvents txttotcgstamt As System.Windows.Forms.TextBox
    Friend WithEvents txttotsgstamt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtdueamt As System.Windows.Forms.TextBox
    Friend WithEvents txtpaidamount As System.Windows.Forms.Label
    Friend WithEvents txtpaidamt As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtorderamt As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtdiscamt As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtorderitmtotal As System.Windows.Forms.TextBox
    Friend WithEvents PrintINVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents godown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subcategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Itemtot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SgP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CGP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CGA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents disca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pctcomplogo As System.Windows.Forms.PictureBox
End Class
