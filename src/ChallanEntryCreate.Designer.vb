Partial Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChallanEntryCreate))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.prdReport = New System.Windows.Forms.PrintDialog()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txttotqty = New System.Windows.Forms.TextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnmerge = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.prdcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quanity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proditmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodmainid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.del = New System.Windows.Forms.DataGridViewImageColumn()
        Me.pRDtYPE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcurrstock = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbgodownid = New System.Windows.Forms.ComboBox()
        Me.txtprdtyp = New System.Windows.Forms.TextBox()
        Me.txtprodmainid = New System.Windows.Forms.TextBox()
        Me.txtgodownid = New System.Windows.Forms.TextBox()
        Me.txtcompid = New System.Windows.Forms.TextBox()
        Me.txtgroupid = New System.Windows.Forms.TextBox()
        Me.txtproditmid = New System.Windows.Forms.TextBox()
        Me.txtproductid = New System.Windows.Forms.TextBox()
        Me.btnreset = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtqty = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbprodname = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtoutstanding = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtstatecode = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtgstno = New System.Windows.Forms.TextBox()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtpartyaddress = New System.Windows.Forms.TextBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcashmemno = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtwarranty = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtdisclaimer = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtdrivername = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dtdespatcheddate = New System.Windows.Forms.DateTimePicker()
        Me.txtdespatchedthru = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dtorderdate = New System.Windows.Forms.DateTimePicker()
        Me.txtorderno = New System.Windows.Forms.TextBox()
        Me.PrintSalegrid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'prdReport
        '
        Me.prdReport.UseEXDialog = True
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
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1274, 26)
        Me.MenuStrip1.TabIndex = 62
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SUBMITCRTLSToolStripMenuItem
        '
        Me.SUBMITCRTLSToolStripMenuItem.Name = "SUBMITCRTLSToolStripMenuItem"
        Me.SUBMITCRTLSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SUBMITCRTLSToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SUBMITCRTLSToolStripMenuItem.Text = "SUBMIT (CRTL S)"
        '
        'CLOSEALTCToolStripMenuItem
        '
        Me.CLOSEALTCToolStripMenuItem.Name = "CLOSEALTCToolStripMenuItem"
        Me.CLOSEALTCToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CLOSEALTCToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CLOSEALTCToolStripMenuItem.Text = "CLOSE (ALT C)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PrintSalegrid)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.btnPrint)
        Me.GroupBox5.Controls.Add(Me.txttotqty)
        Me.GroupBox5.Controls.Add(Me.btnclose)
        Me.GroupBox5.Controls.Add(Me.btnmerge)
        Me.GroupBox5.Controls.Add(Me.btncancel)
        Me.GroupBox5.Controls.Add(Me.btnsubmit)
        Me.GroupBox5.Controls.Add(Me.DataGridView)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 364)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(960, 322)
        Me.GroupBox5.TabIndex = 72
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Products Taken for Sale"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(438, 296)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 15)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Total Qty"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(723, 167)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 39
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'txttotqty
        '
        Me.txttotqty.Location = New System.Drawing.Point(511, 293)
        Me.txttotqty.Name = "txttotqty"
        Me.txttotqty.ReadOnly = True
        Me.txttotqty.Size = New System.Drawing.Size(117, 21)
        Me.txttotqty.TabIndex = 41
        Me.txttotqty.TabStop = False
        Me.txttotqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(725, 127)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 37
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnmerge
        '
        Me.btnmerge.Location = New System.Drawing.Point(741, 126)
        Me.btnmerge.Name = "btnmerge"
        Me.btnmerge.Size = New System.Drawing.Size(45, 23)
        Me.btnmerge.TabIndex = 36
        Me.btnmerge.Text = "Merge"
        Me.btnmerge.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(725, 97)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(725, 68)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 10
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.prdcode, Me.ProductName, Me.Quanity, Me.Groupid, Me.Compid, Me.Prodid, Me.Proditmid, Me.Prodmainid, Me.officeid, Me.Action, Me.del, Me.pRDtYPE, Me.GodownID})
        Me.DataGridView.Location = New System.Drawing.Point(11, 18)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(706, 269)
        Me.DataGridView.TabIndex = 0
        '
        'prdcode
        '
        Me.prdcode.HeaderText = "Product Type"
        Me.prdcode.Name = "prdcode"
        Me.prdcode.ReadOnly = True
        Me.prdcode.Visible = False
        '
        'ProductName
        '
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.ReadOnly = True
        Me.ProductName.Width = 500
        '
        'Quanity
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quanity.DefaultCellStyle = DataGridViewCellStyle19
        Me.Quanity.HeaderText = "Quantity Ordered"
        Me.Quanity.Name = "Quanity"
        Me.Quanity.ReadOnly = True
        '
        'Groupid
        '
        Me.Groupid.HeaderText = "Groupid"
        Me.Groupid.Name = "Groupid"
        Me.Groupid.ReadOnly = True
        Me.Groupid.Visible = False
        '
        'Compid
        '
        Me.Compid.HeaderText = "Compid"
        Me.Compid.Name = "Compid"
        Me.Compid.ReadOnly = True
        Me.Compid.Visible = False
        '
        'Prodid
        '
        Me.Prodid.HeaderText = "Prodid"
        Me.Prodid.Name = "Prodid"
        Me.Prodid.ReadOnly = True
        Me.Prodid.Visible = False
        '
        'Proditmid
        '
        Me.Proditmid.HeaderText = "Proditmid"
        Me.Proditmid.Name = "Proditmid"
        Me.Proditmid.ReadOnly = True
        Me.Proditmid.Visible = False
        '
        'Prodmainid
        '
        Me.Prodmainid.HeaderText = "Prodmainid"
        Me.Prodmainid.Name = "Prodmainid"
        Me.Prodmainid.ReadOnly = True
        Me.Prodmainid.Visible = False
        '
        'officeid
        '
        Me.officeid.HeaderText = "officeid"
        Me.officeid.Name = "officeid"
        Me.officeid.Visible = False
        '
        'Action
        '
        Me.Action.HeaderText = ""
        Me.Action.Image = CType(resources.GetObject("Action.Image"), System.Drawing.Image)
        Me.Action.Name = "Action"
        Me.Action.Width = 40
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.Image = CType(resources.GetObject("del.Image"), System.Drawing.Image)
        Me.del.Name = "del"
        Me.del.Width = 40
        '
        'pRDtYPE
        '
        Me.pRDtYPE.HeaderText = "PrdTyp"
        Me.pRDtYPE.Name = "pRDtYPE"
        Me.pRDtYPE.Visible = False
        '
        'GodownID
        '
        Me.GodownID.HeaderText = "Godownid"
        Me.GodownID.Name = "GodownID"
        Me.GodownID.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtcurrstock)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cmbgodownid)
        Me.GroupBox3.Controls.Add(Me.txtprdtyp)
        Me.GroupBox3.Controls.Add(Me.txtprodmainid)
        Me.GroupBox3.Controls.Add(Me.txtgodownid)
        Me.GroupBox3.Controls.Add(Me.txtcompid)
        Me.GroupBox3.Controls.Add(Me.txtgroupid)
        Me.GroupBox3.Controls.Add(Me.txtproditmid)
        Me.GroupBox3.Controls.Add(Me.txtproductid)
        Me.GroupBox3.Controls.Add(Me.btnreset)
        Me.GroupBox3.Controls.Add(Me.btnAdd)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtqty)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.cmbprodname)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 281)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(954, 77)
        Me.GroupBox3.TabIndex = 71
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Sale"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(702, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "Current Stock"
        '
        'txtcurrstock
        '
        Me.txtcurrstock.Location = New System.Drawing.Point(716, 41)
        Me.txtcurrstock.Name = "txtcurrstock"
        Me.txtcurrstock.ReadOnly = True
        Me.txtcurrstock.Size = New System.Drawing.Size(64, 21)
        Me.txtcurrstock.TabIndex = 126
        Me.txtcurrstock.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 15)
        Me.Label25.TabIndex = 125
        Me.Label25.Text = "Godown Name"
        '
        'cmbgodownid
        '
        Me.cmbgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgodownid.FormattingEnabled = True
        Me.cmbgodownid.Location = New System.Drawing.Point(12, 37)
        Me.cmbgodownid.Name = "cmbgodownid"
        Me.cmbgodownid.Size = New System.Drawing.Size(135, 23)
        Me.cmbgodownid.TabIndex = 6
        '
        'txtprdtyp
        '
        Me.txtprdtyp.BackColor = System.Drawing.Color.Red
        Me.txtprdtyp.Location = New System.Drawing.Point(843, 10)
        Me.txtprdtyp.Name = "txtprdtyp"
        Me.txtprdtyp.Size = New System.Drawing.Size(37, 21)
        Me.txtprdtyp.TabIndex = 123
        Me.txtprdtyp.Visible = False
        '
        'txtprodmainid
        '
        Me.txtprodmainid.BackColor = System.Drawing.Color.Red
        Me.txtprodmainid.Location = New System.Drawing.Point(911, 51)
        Me.txtprodmainid.Name = "txtprodmainid"
        Me.txtprodmainid.Size = New System.Drawing.Size(37, 21)
        Me.txtprodmainid.TabIndex = 61
        Me.txtprodmainid.Visible = False
        '
        'txtgodownid
        '
        Me.txtgodownid.BackColor = System.Drawing.Color.Red
        Me.txtgodownid.Location = New System.Drawing.Point(911, 37)
        Me.txtgodownid.Name = "txtgodownid"
        Me.txtgodownid.Size = New System.Drawing.Size(37, 21)
        Me.txtgodownid.TabIndex = 60
        Me.txtgodownid.Visible = False
        '
        'txtcompid
        '
        Me.txtcompid.BackColor = System.Drawing.Color.Red
        Me.txtcompid.Location = New System.Drawing.Point(886, 35)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(37, 21)
        Me.txtcompid.TabIndex = 29
        Me.txtcompid.Visible = False
        '
        'txtgroupid
        '
        Me.txtgroupid.BackColor = System.Drawing.Color.Red
        Me.txtgroupid.Location = New System.Drawing.Point(911, 12)
        Me.txtgroupid.Name = "txtgroupid"
        Me.txtgroupid.Size = New System.Drawing.Size(37, 21)
        Me.txtgroupid.TabIndex = 28
        Me.txtgroupid.Visible = False
        '
        'txtproditmid
        '
        Me.txtproditmid.BackColor = System.Drawing.Color.Red
        Me.txtproditmid.Location = New System.Drawing.Point(886, 51)
        Me.txtproditmid.Name = "txtproditmid"
        Me.txtproditmid.Size = New System.Drawing.Size(37, 21)
        Me.txtproditmid.TabIndex = 27
        Me.txtproditmid.Visible = False
        '
        'txtproductid
        '
        Me.txtproductid.BackColor = System.Drawing.Color.Red
        Me.txtproductid.Location = New System.Drawing.Point(886, 10)
        Me.txtproductid.Name = "txtproductid"
        Me.txtproductid.Size = New System.Drawing.Size(37, 21)
        Me.txtproductid.TabIndex = 26
        Me.txtproductid.Visible = False
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(801, 43)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(79, 23)
        Me.btnreset.TabIndex = 10
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(801, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(633, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 15)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "QTY."
        '
        'txtqty
        '
        Me.txtqty.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtqty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqty.Location = New System.Drawing.Point(610, 41)
        Me.txtqty.Name = "txtqty"
        Me.txtqty.Size = New System.Drawing.Size(86, 21)
        Me.txtqty.TabIndex = 8
        Me.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(234, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 15)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Product Name"
        '
        'cmbprodname
        '
        Me.cmbprodname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbprodname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbprodname.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbprodname.FormattingEnabled = True
        Me.cmbprodname.Location = New System.Drawing.Point(153, 39)
        Me.cmbprodname.Name = "cmbprodname"
        Me.cmbprodname.Size = New System.Drawing.Size(451, 23)
        Me.cmbprodname.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtoutstanding)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtstatecode)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cmbstate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtgstno)
        Me.GroupBox1.Controls.Add(Me.txtcontactno)
        Me.GroupBox1.Controls.Add(Me.txtpartyaddress)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(954, 115)
        Me.GroupBox1.TabIndex = 70
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Party Details"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(631, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 15)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Outstanding Balance"
        '
        'txtoutstanding
        '
        Me.txtoutstanding.Location = New System.Drawing.Point(778, 84)
        Me.txtoutstanding.Name = "txtoutstanding"
        Me.txtoutstanding.ReadOnly = True
        Me.txtoutstanding.Size = New System.Drawing.Size(117, 21)
        Me.txtoutstanding.TabIndex = 39
        Me.txtoutstanding.TabStop = False
        Me.txtoutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(694, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "State Code"
        '
        'txtstatecode
        '
        Me.txtstatecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtstatecode.Location = New System.Drawing.Point(778, 56)
        Me.txtstatecode.Name = "txtstatecode"
        Me.txtstatecode.Size = New System.Drawing.Size(61, 21)
        Me.txtstatecode.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(470, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 15)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "State"
        '
        'cmbstate
        '
        Me.cmbstate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(520, 54)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(156, 23)
        Me.cmbstate.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 15)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Party Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(713, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "GST NO."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(423, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "CONTACT NO."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "ADDRESS"
        '
        'txtgstno
        '
        Me.txtgstno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtgstno.Location = New System.Drawing.Point(778, 26)
        Me.txtgstno.Name = "txtgstno"
        Me.txtgstno.Size = New System.Drawing.Size(156, 21)
        Me.txtgstno.TabIndex = 3
        '
        'txtcontactno
        '
        Me.txtcontactno.Location = New System.Drawing.Point(521, 25)
        Me.txtcontactno.Name = "txtcontactno"
        Me.txtcontactno.Size = New System.Drawing.Size(156, 21)
        Me.txtcontactno.TabIndex = 2
        '
        'txtpartyaddress
        '
        Me.txtpartyaddress.Location = New System.Drawing.Point(126, 59)
        Me.txtpartyaddress.Multiline = True
        Me.txtpartyaddress.Name = "txtpartyaddress"
        Me.txtpartyaddress.Size = New System.Drawing.Size(291, 51)
        Me.txtpartyaddress.TabIndex = 1
        '
        'cmbpartyid
        '
        Me.cmbpartyid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbpartyid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpartyid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(126, 23)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(291, 23)
        Me.cmbpartyid.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtsaledate)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtcashmemno)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(610, 44)
        Me.GroupBox4.TabIndex = 69
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(436, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Date"
        '
        'dtsaledate
        '
        Me.dtsaledate.CustomFormat = "dd/MM/yyyy"
        Me.dtsaledate.Enabled = False
        Me.dtsaledate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtsaledate.Location = New System.Drawing.Point(479, 13)
        Me.dtsaledate.Name = "dtsaledate"
        Me.dtsaledate.Size = New System.Drawing.Size(121, 21)
        Me.dtsaledate.TabIndex = 37
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 15)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Order Memo No."
        '
        'txtcashmemno
        '
        Me.txtcashmemno.Enabled = False
        Me.txtcashmemno.Location = New System.Drawing.Point(128, 13)
        Me.txtcashmemno.Name = "txtcashmemno"
        Me.txtcashmemno.Size = New System.Drawing.Size(293, 21)
        Me.txtcashmemno.TabIndex = 35
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1024, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 68
        Me.Label28.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1044, 53)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 67
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1189, 53)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 74
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1173, 34)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 73
        Me.txtUsrId.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.txtwarranty)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.txtdisclaimer)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.txtdrivername)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.dtdespatcheddate)
        Me.GroupBox2.Controls.Add(Me.txtdespatchedthru)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.dtorderdate)
        Me.GroupBox2.Controls.Add(Me.txtorderno)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1174, 75)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Challan Details"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(761, 59)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(148, 13)
        Me.Label39.TabIndex = 55
        Me.Label39.Text = "Maximum 250 Characters"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(171, 59)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(148, 13)
        Me.Label38.TabIndex = 54
        Me.Label38.Text = "Maximum 250 Characters"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(518, 42)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(58, 13)
        Me.Label37.TabIndex = 53
        Me.Label37.Text = "Warranty"
        '
        'txtwarranty
        '
        Me.txtwarranty.Location = New System.Drawing.Point(583, 39)
        Me.txtwarranty.Name = "txtwarranty"
        Me.txtwarranty.Size = New System.Drawing.Size(576, 20)
        Me.txtwarranty.TabIndex = 13
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(23, 39)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 51
        Me.Label36.Text = "Disclaimer"
        '
        'txtdisclaimer
        '
        Me.txtdisclaimer.Location = New System.Drawing.Point(105, 36)
        Me.txtdisclaimer.Name = "txtdisclaimer"
        Me.txtdisclaimer.Size = New System.Drawing.Size(394, 20)
        Me.txtdisclaimer.TabIndex = 12
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(885, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 13)
        Me.Label35.TabIndex = 49
        Me.Label35.Text = "Driver Name"
        '
        'txtdrivername
        '
        Me.txtdrivername.Location = New System.Drawing.Point(963, 11)
        Me.txtdrivername.Name = "txtdrivername"
        Me.txtdrivername.Size = New System.Drawing.Size(196, 20)
        Me.txtdrivername.TabIndex = 11
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(709, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Desp. Date"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(508, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(74, 13)
        Me.Label34.TabIndex = 45
        Me.Label34.Text = "Desp. Thru."
        '
        'dtdespatcheddate
        '
        Me.dtdespatcheddate.CustomFormat = "dd/MM/yyyy"
        Me.dtdespatcheddate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtdespatcheddate.Location = New System.Drawing.Point(781, 10)
        Me.dtdespatcheddate.Name = "dtdespatcheddate"
        Me.dtdespatcheddate.Size = New System.Drawing.Size(93, 20)
        Me.dtdespatcheddate.TabIndex = 10
        '
        'txtdespatchedthru
        '
        Me.txtdespatchedthru.Location = New System.Drawing.Point(583, 10)
        Me.txtdespatchedthru.Name = "txtdespatchedthru"
        Me.txtdespatchedthru.Size = New System.Drawing.Size(118, 20)
        Me.txtdespatchedthru.TabIndex = 9
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(306, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 13)
        Me.Label32.TabIndex = 43
        Me.Label32.Text = "Order Date"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(32, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 13)
        Me.Label31.TabIndex = 41
        Me.Label31.Text = "Order No."
        '
        'dtorderdate
        '
        Me.dtorderdate.CustomFormat = "dd/MM/yyyy"
        Me.dtorderdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtorderdate.Location = New System.Drawing.Point(378, 10)
        Me.dtorderdate.Name = "dtorderdate"
        Me.dtorderdate.Size = New System.Drawing.Size(121, 20)
        Me.dtorderdate.TabIndex = 8
        '
        'txtorderno
        '
        Me.txtorderno.Location = New System.Drawing.Point(105, 10)
        Me.txtorderno.Name = "txtorderno"
        Me.txtorderno.Size = New System.Drawing.Size(190, 20)
        Me.txtorderno.TabIndex = 7
        '
        'PrintSalegrid
        '
        Me.PrintSalegrid.AllowUserToAddRows = False
        Me.PrintSalegrid.AllowUserToDeleteRows = False
        Me.PrintSalegrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.PrintSalegrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintSalegrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.PrintSalegrid.Location = New System.Drawing.Point(331, 122)
        Me.PrintSalegrid.Name = "PrintSalegrid"
        Me.PrintSalegrid.ReadOnly = True
        Me.PrintSalegrid.RowHeadersVisible = False
        Me.PrintSalegrid.Size = New System.Drawing.Size(299, 79)
        Me.PrintSalegrid.TabIndex = 43
        Me.PrintSalegrid.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Godown"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Product Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 550
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity Sold"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn4.HeaderText = "Unit Cost Price"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "YN VAT"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Vat Perc"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn7.HeaderText = "Total Sale Price"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Vatid"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Godownid"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Groupid"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Compid"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Prodid"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Proditmid"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Prodmainid"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Descriptionforoffermerge"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "OfferSettingid"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'ChallanEntryCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1274, 750)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "ChallanEntryCreate"
        Me.Text = "ChallanEntryCreate"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
