Partial Class CreateSale_Challan
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CreateSale_Challan))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbsaleid = New System.Windows.Forms.ComboBox()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtchallandate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtcashmemno = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkoffersattached = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtprdtyp = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtbillvalue = New System.Windows.Forms.TextBox()
        Me.txtpregstrate = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtcurrstock = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtigstamt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbigstid = New System.Windows.Forms.ComboBox()
        Me.chkYNIGST = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtmrp = New System.Windows.Forms.TextBox()
        Me.txtgstpercfull = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txthsncode = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtcgstamt = New System.Windows.Forms.TextBox()
        Me.txtcgstperc = New System.Windows.Forms.TextBox()
        Me.txtsgstamt = New System.Windows.Forms.TextBox()
        Me.txtsgstperc = New System.Windows.Forms.TextBox()
        Me.txtprodmainid = New System.Windows.Forms.TextBox()
        Me.txtgodownid = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtitmtotal = New System.Windows.Forms.TextBox()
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
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbgodownid = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtgstfrstperc = New System.Windows.Forms.TextBox()
        Me.PrintSalegrid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtdiscfig = New System.Windows.Forms.TextBox()
        Me.rdbtnabs = New System.Windows.Forms.RadioButton()
        Me.rdbtnperc = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtdiscamt = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnmerge = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtbalanceamt = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtamountpaid = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtpayableamt = New System.Windows.Forms.TextBox()
        Me.btncalculate = New System.Windows.Forms.Button()
        Me.txtsaletotalvalue = New System.Windows.Forms.TextBox()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtstatecode = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtgstno = New System.Windows.Forms.TextBox()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtpartyaddress = New System.Windows.Forms.TextBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GodownName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prdcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quanity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Godownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proditmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodmainid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HSNCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sgstperc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cgstperc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.del = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Pregstrate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pRDtYPE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1289, 26)
        Me.MenuStrip1.TabIndex = 19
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
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1137, 34)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 30
        Me.txtUsrId.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cmbsaleid)
        Me.GroupBox4.Controls.Add(Me.btnshow)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.dtchallandate)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(10, 23)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(610, 44)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Challan No."
        '
        'cmbsaleid
        '
        Me.cmbsaleid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbsaleid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbsaleid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbsaleid.FormattingEnabled = True
        Me.cmbsaleid.Location = New System.Drawing.Point(97, 13)
        Me.cmbsaleid.Name = "cmbsaleid"
        Me.cmbsaleid.Size = New System.Drawing.Size(200, 23)
        Me.cmbsaleid.TabIndex = 0
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(303, 13)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 1
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(390, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 15)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Challan Date"
        '
        'dtchallandate
        '
        Me.dtchallandate.CustomFormat = "dd/MM/yyyy"
        Me.dtchallandate.Enabled = False
        Me.dtchallandate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtchallandate.Location = New System.Drawing.Point(483, 13)
        Me.dtchallandate.Name = "dtchallandate"
        Me.dtchallandate.Size = New System.Drawing.Size(121, 21)
        Me.dtchallandate.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtsaledate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtcashmemno)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(610, 44)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(436, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Date"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 15)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Sale Memo No."
        '
        'txtcashmemno
        '
        Me.txtcashmemno.Enabled = False
        Me.txtcashmemno.Location = New System.Drawing.Point(121, 13)
        Me.txtcashmemno.Name = "txtcashmemno"
        Me.txtcashmemno.Size = New System.Drawing.Size(300, 21)
        Me.txtcashmemno.TabIndex = 35
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label27.Location = New System.Drawing.Point(681, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(170, 15)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Create Sale from Challan"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1153, 53)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 39
        Me.txtofficeid.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(865, 33)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(888, 49)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 40
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtprdtyp)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtbillvalue)
        Me.GroupBox3.Controls.Add(Me.txtpregstrate)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtcurrstock)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtigstamt)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbigstid)
        Me.GroupBox3.Controls.Add(Me.chkYNIGST)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtmrp)
        Me.GroupBox3.Controls.Add(Me.txtgstpercfull)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txthsncode)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtcgstamt)
        Me.GroupBox3.Controls.Add(Me.txtcgstperc)
        Me.GroupBox3.Controls.Add(Me.txtsgstamt)
        Me.GroupBox3.Controls.Add(Me.txtsgstperc)
        Me.GroupBox3.Controls.Add(Me.txtprodmainid)
        Me.GroupBox3.Controls.Add(Me.txtgodownid)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtitmtotal)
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
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.cmbgodownid)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 238)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1174, 124)
        Me.GroupBox3.TabIndex = 56
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Sale"
        '
        'txtprdtyp
        '
        Me.txtprdtyp.BackColor = System.Drawing.Color.Red
        Me.txtprdtyp.Location = New System.Drawing.Point(1131, 15)
        Me.txtprdtyp.Name = "txtprdtyp"
        Me.txtprdtyp.Size = New System.Drawing.Size(37, 21)
        Me.txtprdtyp.TabIndex = 123
        Me.txtprdtyp.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(954, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 15)
        Me.Label21.TabIndex = 122
        Me.Label21.Text = "Billvalue"
        Me.Label21.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(870, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 15)
        Me.Label20.TabIndex = 121
        Me.Label20.Text = "PregstRate"
        Me.Label20.Visible = False
        '
        'txtbillvalue
        '
        Me.txtbillvalue.Location = New System.Drawing.Point(952, 39)
        Me.txtbillvalue.Name = "txtbillvalue"
        Me.txtbillvalue.ReadOnly = True
        Me.txtbillvalue.Size = New System.Drawing.Size(64, 21)
        Me.txtbillvalue.TabIndex = 120
        Me.txtbillvalue.TabStop = False
        Me.txtbillvalue.Visible = False
        '
        'txtpregstrate
        '
        Me.txtpregstrate.Location = New System.Drawing.Point(878, 39)
        Me.txtpregstrate.Name = "txtpregstrate"
        Me.txtpregstrate.ReadOnly = True
        Me.txtpregstrate.Size = New System.Drawing.Size(64, 21)
        Me.txtpregstrate.TabIndex = 119
        Me.txtpregstrate.TabStop = False
        Me.txtpregstrate.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(762, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 15)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "Current Stock"
        '
        'txtcurrstock
        '
        Me.txtcurrstock.Location = New System.Drawing.Point(776, 39)
        Me.txtcurrstock.Name = "txtcurrstock"
        Me.txtcurrstock.ReadOnly = True
        Me.txtcurrstock.Size = New System.Drawing.Size(64, 21)
        Me.txtcurrstock.TabIndex = 117
        Me.txtcurrstock.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(686, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 15)
        Me.Label18.TabIndex = 116
        Me.Label18.Text = "IGST Amt."
        '
        'txtigstamt
        '
        Me.txtigstamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtigstamt.Enabled = False
        Me.txtigstamt.Location = New System.Drawing.Point(689, 39)
        Me.txtigstamt.Name = "txtigstamt"
        Me.txtigstamt.Size = New System.Drawing.Size(61, 21)
        Me.txtigstamt.TabIndex = 115
        Me.txtigstamt.TabStop = False
        Me.txtigstamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(610, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 15)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "IGST Perc."
        '
        'cmbigstid
        '
        Me.cmbigstid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbigstid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbigstid.FormattingEnabled = True
        Me.cmbigstid.Location = New System.Drawing.Point(618, 39)
        Me.cmbigstid.Name = "cmbigstid"
        Me.cmbigstid.Size = New System.Drawing.Size(65, 23)
        Me.cmbigstid.TabIndex = 8
        '
        'chkYNIGST
        '
        Me.chkYNIGST.AutoSize = True
        Me.chkYNIGST.Enabled = False
        Me.chkYNIGST.Location = New System.Drawing.Point(617, 43)
        Me.chkYNIGST.Name = "chkYNIGST"
        Me.chkYNIGST.Size = New System.Drawing.Size(66, 19)
        Me.chkYNIGST.TabIndex = 112
        Me.chkYNIGST.Text = "IGSTP"
        Me.chkYNIGST.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 15)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "Unit MRP "
        '
        'txtmrp
        '
        Me.txtmrp.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtmrp.Location = New System.Drawing.Point(11, 91)
        Me.txtmrp.Name = "txtmrp"
        Me.txtmrp.Size = New System.Drawing.Size(112, 21)
        Me.txtmrp.TabIndex = 9
        '
        'txtgstpercfull
        '
        Me.txtgstpercfull.Location = New System.Drawing.Point(1033, 39)
        Me.txtgstpercfull.Name = "txtgstpercfull"
        Me.txtgstpercfull.ReadOnly = True
        Me.txtgstpercfull.Size = New System.Drawing.Size(64, 21)
        Me.txtgstpercfull.TabIndex = 96
        Me.txtgstpercfull.TabStop = False
        Me.txtgstpercfull.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(1009, 77)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 95
        Me.Label32.Text = "HSN CODE"
        '
        'txthsncode
        '
        Me.txthsncode.Location = New System.Drawing.Point(1005, 97)
        Me.txthsncode.Name = "txthsncode"
        Me.txthsncode.ReadOnly = True
        Me.txthsncode.Size = New System.Drawing.Size(82, 21)
        Me.txthsncode.TabIndex = 94
        Me.txthsncode.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(931, 77)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 15)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "Cgst Amt,"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(855, 77)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(57, 15)
        Me.Label36.TabIndex = 92
        Me.Label36.Text = "Cgst(%)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(779, 77)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 15)
        Me.Label34.TabIndex = 91
        Me.Label34.Text = "Sgst Amt,"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(707, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 15)
        Me.Label33.TabIndex = 90
        Me.Label33.Text = "Sgst(%)"
        '
        'txtcgstamt
        '
        Me.txtcgstamt.Location = New System.Drawing.Point(934, 97)
        Me.txtcgstamt.Name = "txtcgstamt"
        Me.txtcgstamt.ReadOnly = True
        Me.txtcgstamt.Size = New System.Drawing.Size(64, 21)
        Me.txtcgstamt.TabIndex = 89
        Me.txtcgstamt.TabStop = False
        '
        'txtcgstperc
        '
        Me.txtcgstperc.Location = New System.Drawing.Point(854, 97)
        Me.txtcgstperc.Name = "txtcgstperc"
        Me.txtcgstperc.ReadOnly = True
        Me.txtcgstperc.Size = New System.Drawing.Size(64, 21)
        Me.txtcgstperc.TabIndex = 88
        Me.txtcgstperc.TabStop = False
        '
        'txtsgstamt
        '
        Me.txtsgstamt.Location = New System.Drawing.Point(777, 97)
        Me.txtsgstamt.Name = "txtsgstamt"
        Me.txtsgstamt.ReadOnly = True
        Me.txtsgstamt.Size = New System.Drawing.Size(64, 21)
        Me.txtsgstamt.TabIndex = 87
        Me.txtsgstamt.TabStop = False
        '
        'txtsgstperc
        '
        Me.txtsgstperc.Location = New System.Drawing.Point(704, 97)
        Me.txtsgstperc.Name = "txtsgstperc"
        Me.txtsgstperc.ReadOnly = True
        Me.txtsgstperc.Size = New System.Drawing.Size(64, 21)
        Me.txtsgstperc.TabIndex = 86
        Me.txtsgstperc.TabStop = False
        '
        'txtprodmainid
        '
        Me.txtprodmainid.BackColor = System.Drawing.Color.Red
        Me.txtprodmainid.Location = New System.Drawing.Point(616, 92)
        Me.txtprodmainid.Name = "txtprodmainid"
        Me.txtprodmainid.Size = New System.Drawing.Size(37, 21)
        Me.txtprodmainid.TabIndex = 61
        Me.txtprodmainid.Visible = False
        '
        'txtgodownid
        '
        Me.txtgodownid.BackColor = System.Drawing.Color.Red
        Me.txtgodownid.Location = New System.Drawing.Point(659, 95)
        Me.txtgodownid.Name = "txtgodownid"
        Me.txtgodownid.Size = New System.Drawing.Size(37, 21)
        Me.txtgodownid.TabIndex = 60
        Me.txtgodownid.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(258, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 15)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Item Total"
        '
        'txtitmtotal
        '
        Me.txtitmtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtitmtotal.Enabled = False
        Me.txtitmtotal.Location = New System.Drawing.Point(227, 91)
        Me.txtitmtotal.Name = "txtitmtotal"
        Me.txtitmtotal.Size = New System.Drawing.Size(135, 21)
        Me.txtitmtotal.TabIndex = 23
        Me.txtitmtotal.TabStop = False
        Me.txtitmtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcompid
        '
        Me.txtcompid.BackColor = System.Drawing.Color.Red
        Me.txtcompid.Location = New System.Drawing.Point(573, 68)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(37, 21)
        Me.txtcompid.TabIndex = 29
        Me.txtcompid.Visible = False
        '
        'txtgroupid
        '
        Me.txtgroupid.BackColor = System.Drawing.Color.Red
        Me.txtgroupid.Location = New System.Drawing.Point(659, 68)
        Me.txtgroupid.Name = "txtgroupid"
        Me.txtgroupid.Size = New System.Drawing.Size(37, 21)
        Me.txtgroupid.TabIndex = 28
        Me.txtgroupid.Visible = False
        '
        'txtproditmid
        '
        Me.txtproditmid.BackColor = System.Drawing.Color.Red
        Me.txtproditmid.Location = New System.Drawing.Point(573, 92)
        Me.txtproditmid.Name = "txtproditmid"
        Me.txtproditmid.Size = New System.Drawing.Size(37, 21)
        Me.txtproditmid.TabIndex = 27
        Me.txtproditmid.Visible = False
        '
        'txtproductid
        '
        Me.txtproductid.BackColor = System.Drawing.Color.Red
        Me.txtproductid.Location = New System.Drawing.Point(616, 68)
        Me.txtproductid.Name = "txtproductid"
        Me.txtproductid.Size = New System.Drawing.Size(37, 21)
        Me.txtproductid.TabIndex = 26
        Me.txtproductid.Visible = False
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(462, 89)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(79, 23)
        Me.btnreset.TabIndex = 11
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(381, 90)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(152, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 15)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "QTY."
        '
        'txtqty
        '
        Me.txtqty.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtqty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqty.Location = New System.Drawing.Point(129, 91)
        Me.txtqty.Name = "txtqty"
        Me.txtqty.Size = New System.Drawing.Size(86, 21)
        Me.txtqty.TabIndex = 10
        Me.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(232, 23)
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
        Me.cmbprodname.Location = New System.Drawing.Point(151, 41)
        Me.cmbprodname.Name = "cmbprodname"
        Me.cmbprodname.Size = New System.Drawing.Size(451, 23)
        Me.cmbprodname.TabIndex = 7
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 15)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Godown Name"
        '
        'cmbgodownid
        '
        Me.cmbgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgodownid.FormattingEnabled = True
        Me.cmbgodownid.Location = New System.Drawing.Point(9, 41)
        Me.cmbgodownid.Name = "cmbgodownid"
        Me.cmbgodownid.Size = New System.Drawing.Size(135, 23)
        Me.cmbgodownid.TabIndex = 6
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtgstfrstperc)
        Me.GroupBox5.Controls.Add(Me.PrintSalegrid)
        Me.GroupBox5.Controls.Add(Me.GroupBox13)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.txtdiscamt)
        Me.GroupBox5.Controls.Add(Me.btnPrint)
        Me.GroupBox5.Controls.Add(Me.btnclose)
        Me.GroupBox5.Controls.Add(Me.btnmerge)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtbalanceamt)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtamountpaid)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.txtpayableamt)
        Me.GroupBox5.Controls.Add(Me.btncalculate)
        Me.GroupBox5.Controls.Add(Me.txtsaletotalvalue)
        Me.GroupBox5.Controls.Add(Me.btncancel)
        Me.GroupBox5.Controls.Add(Me.btnsubmit)
        Me.GroupBox5.Controls.Add(Me.DataGridView)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(10, 371)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1174, 398)
        Me.GroupBox5.TabIndex = 55
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Products Taken for Sale"
        '
        'txtgstfrstperc
        '
        Me.txtgstfrstperc.Location = New System.Drawing.Point(344, 278)
        Me.txtgstfrstperc.Name = "txtgstfrstperc"
        Me.txtgstfrstperc.Size = New System.Drawing.Size(48, 21)
        Me.txtgstfrstperc.TabIndex = 141
        Me.txtgstfrstperc.Visible = False
        '
        'PrintSalegrid
        '
        Me.PrintSalegrid.AllowUserToAddRows = False
        Me.PrintSalegrid.AllowUserToDeleteRows = False
        Me.PrintSalegrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.PrintSalegrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintSalegrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.PrintSalegrid.Location = New System.Drawing.Point(77, 69)
        Me.PrintSalegrid.Name = "PrintSalegrid"
        Me.PrintSalegrid.ReadOnly = True
        Me.PrintSalegrid.RowHeadersVisible = False
        Me.PrintSalegrid.Size = New System.Drawing.Size(222, 80)
        Me.PrintSalegrid.TabIndex = 123
        Me.PrintSalegrid.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Product Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity Sold"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "Unit Cost Price"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = "Total Sale Price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "officeid"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtdiscfig)
        Me.GroupBox13.Controls.Add(Me.rdbtnabs)
        Me.GroupBox13.Controls.Add(Me.rdbtnperc)
        Me.GroupBox13.Location = New System.Drawing.Point(516, 277)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(239, 45)
        Me.GroupBox13.TabIndex = 140
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Discount"
        '
        'txtdiscfig
        '
        Me.txtdiscfig.Location = New System.Drawing.Point(124, 16)
        Me.txtdiscfig.Name = "txtdiscfig"
        Me.txtdiscfig.Size = New System.Drawing.Size(73, 21)
        Me.txtdiscfig.TabIndex = 105
        '
        'rdbtnabs
        '
        Me.rdbtnabs.AutoSize = True
        Me.rdbtnabs.Location = New System.Drawing.Point(68, 19)
        Me.rdbtnabs.Name = "rdbtnabs"
        Me.rdbtnabs.Size = New System.Drawing.Size(52, 19)
        Me.rdbtnabs.TabIndex = 48
        Me.rdbtnabs.TabStop = True
        Me.rdbtnabs.Text = "Abs."
        Me.rdbtnabs.UseVisualStyleBackColor = True
        '
        'rdbtnperc
        '
        Me.rdbtnperc.AutoSize = True
        Me.rdbtnperc.Location = New System.Drawing.Point(9, 19)
        Me.rdbtnperc.Name = "rdbtnperc"
        Me.rdbtnperc.Size = New System.Drawing.Size(58, 19)
        Me.rdbtnperc.TabIndex = 47
        Me.rdbtnperc.TabStop = True
        Me.rdbtnperc.Text = "Perc."
        Me.rdbtnperc.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(777, 296)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(63, 15)
        Me.Label31.TabIndex = 139
        Me.Label31.Text = "Discount"
        '
        'txtdiscamt
        '
        Me.txtdiscamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdiscamt.Location = New System.Drawing.Point(844, 291)
        Me.txtdiscamt.Name = "txtdiscamt"
        Me.txtdiscamt.ReadOnly = True
        Me.txtdiscamt.Size = New System.Drawing.Size(139, 21)
        Me.txtdiscamt.TabIndex = 138
        Me.txtdiscamt.TabStop = False
        Me.txtdiscamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(1084, 201)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 39
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(1005, 346)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 37
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnmerge
        '
        Me.btnmerge.Location = New System.Drawing.Point(1021, 345)
        Me.btnmerge.Name = "btnmerge"
        Me.btnmerge.Size = New System.Drawing.Size(45, 23)
        Me.btnmerge.TabIndex = 36
        Me.btnmerge.Text = "Merge"
        Me.btnmerge.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(750, 265)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 15)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Sale Amount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(753, 373)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 15)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Due Amount"
        '
        'txtbalanceamt
        '
        Me.txtbalanceamt.Location = New System.Drawing.Point(844, 370)
        Me.txtbalanceamt.Name = "txtbalanceamt"
        Me.txtbalanceamt.ReadOnly = True
        Me.txtbalanceamt.Size = New System.Drawing.Size(139, 21)
        Me.txtbalanceamt.TabIndex = 33
        Me.txtbalanceamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(750, 348)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 15)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Paid Amount"
        '
        'txtamountpaid
        '
        Me.txtamountpaid.Location = New System.Drawing.Point(844, 345)
        Me.txtamountpaid.Name = "txtamountpaid"
        Me.txtamountpaid.Size = New System.Drawing.Size(139, 21)
        Me.txtamountpaid.TabIndex = 28
        Me.txtamountpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(728, 321)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 15)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Payable Amount"
        '
        'txtpayableamt
        '
        Me.txtpayableamt.Location = New System.Drawing.Point(844, 318)
        Me.txtpayableamt.Name = "txtpayableamt"
        Me.txtpayableamt.ReadOnly = True
        Me.txtpayableamt.Size = New System.Drawing.Size(139, 21)
        Me.txtpayableamt.TabIndex = 30
        Me.txtpayableamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btncalculate
        '
        Me.btncalculate.Location = New System.Drawing.Point(1005, 262)
        Me.btncalculate.Name = "btncalculate"
        Me.btncalculate.Size = New System.Drawing.Size(75, 23)
        Me.btncalculate.TabIndex = 14
        Me.btncalculate.Text = "Calculate"
        Me.btncalculate.UseVisualStyleBackColor = True
        '
        'txtsaletotalvalue
        '
        Me.txtsaletotalvalue.Location = New System.Drawing.Point(844, 263)
        Me.txtsaletotalvalue.Name = "txtsaletotalvalue"
        Me.txtsaletotalvalue.ReadOnly = True
        Me.txtsaletotalvalue.Size = New System.Drawing.Size(139, 21)
        Me.txtsaletotalvalue.TabIndex = 13
        Me.txtsaletotalvalue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(1005, 316)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(1005, 287)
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
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownName, Me.prdcode, Me.ProductName, Me.Quanity, Me.CostPrice, Me.TotalPrice, Me.Godownid, Me.Groupid, Me.Compid, Me.Prodid, Me.Proditmid, Me.Prodmainid, Me.officeid, Me.HSNCode, Me.sgstperc, Me.sgstamt, Me.cgstperc, Me.cgstamt, Me.IGSTID, Me.IGSTPerc, Me.IGSTAmt, Me.Action, Me.del, Me.Pregstrate, Me.BillVal, Me.pRDtYPE})
        Me.DataGridView.Location = New System.Drawing.Point(11, 18)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1052, 240)
        Me.DataGridView.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtstatecode)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.cmbstate)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.chkoffersattached)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtgstno)
        Me.GroupBox2.Controls.Add(Me.txtcontactno)
        Me.GroupBox2.Controls.Add(Me.txtpartyaddress)
        Me.GroupBox2.Controls.Add(Me.cmbpartyid)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 111)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1174, 124)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PartyDetails"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(794, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 15)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "State Code"
        '
        'txtstatecode
        '
        Me.txtstatecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtstatecode.Location = New System.Drawing.Point(878, 53)
        Me.txtstatecode.Name = "txtstatecode"
        Me.txtstatecode.Size = New System.Drawing.Size(61, 21)
        Me.txtstatecode.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(471, 57)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 15)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "State"
        '
        'cmbstate
        '
        Me.cmbstate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(521, 53)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(251, 23)
        Me.cmbstate.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(728, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Offers Attached"
        '
        'chkoffersattached
        '
        Me.chkoffersattached.AutoSize = True
        Me.chkoffersattached.Enabled = False
        Me.chkoffersattached.Location = New System.Drawing.Point(878, 100)
        Me.chkoffersattached.Name = "chkoffersattached"
        Me.chkoffersattached.Size = New System.Drawing.Size(15, 14)
        Me.chkoffersattached.TabIndex = 32
        Me.chkoffersattached.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "PARTY NAME"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(806, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "GST NO."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(423, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "CONTACT NO."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "ADDRESS"
        '
        'txtgstno
        '
        Me.txtgstno.Location = New System.Drawing.Point(878, 22)
        Me.txtgstno.Name = "txtgstno"
        Me.txtgstno.Size = New System.Drawing.Size(251, 21)
        Me.txtgstno.TabIndex = 3
        '
        'txtcontactno
        '
        Me.txtcontactno.Location = New System.Drawing.Point(521, 22)
        Me.txtcontactno.Name = "txtcontactno"
        Me.txtcontactno.Size = New System.Drawing.Size(251, 21)
        Me.txtcontactno.TabIndex = 2
        '
        'txtpartyaddress
        '
        Me.txtpartyaddress.Location = New System.Drawing.Point(105, 56)
        Me.txtpartyaddress.Multiline = True
        Me.txtpartyaddress.Name = "txtpartyaddress"
        Me.txtpartyaddress.Size = New System.Drawing.Size(312, 59)
        Me.txtpartyaddress.TabIndex = 1
        '
        'cmbpartyid
        '
        Me.cmbpartyid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbpartyid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpartyid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(105, 20)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(312, 23)
        Me.cmbpartyid.TabIndex = 0
        '
        'GodownName
        '
        Me.GodownName.HeaderText = "Godown"
        Me.GodownName.Name = "GodownName"
        Me.GodownName.ReadOnly = True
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
        Me.ProductName.Width = 450
        '
        'Quanity
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quanity.DefaultCellStyle = DataGridViewCellStyle4
        Me.Quanity.HeaderText = "Quantity Sold"
        Me.Quanity.Name = "Quanity"
        '
        'CostPrice
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.CostPrice.HeaderText = "Unit MRP Price"
        Me.CostPrice.Name = "CostPrice"
        '
        'TotalPrice
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalPrice.HeaderText = "Total Sale Price"
        Me.TotalPrice.Name = "TotalPrice"
        '
        'Godownid
        '
        Me.Godownid.HeaderText = "Godownid"
        Me.Godownid.Name = "Godownid"
        Me.Godownid.ReadOnly = True
        Me.Godownid.Visible = False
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
        'HSNCode
        '
        Me.HSNCode.HeaderText = "HSNCode"
        Me.HSNCode.Name = "HSNCode"
        Me.HSNCode.Visible = False
        '
        'sgstperc
        '
        Me.sgstperc.HeaderText = "sgstperc"
        Me.sgstperc.Name = "sgstperc"
        Me.sgstperc.Visible = False
        '
        'sgstamt
        '
        Me.sgstamt.HeaderText = "sgstamt"
        Me.sgstamt.Name = "sgstamt"
        Me.sgstamt.Visible = False
        '
        'cgstperc
        '
        Me.cgstperc.HeaderText = "cgstperc"
        Me.cgstperc.Name = "cgstperc"
        Me.cgstperc.Visible = False
        '
        'cgstamt
        '
        Me.cgstamt.HeaderText = "cgstamt"
        Me.cgstamt.Name = "cgstamt"
        Me.cgstamt.Visible = False
        '
        'IGSTID
        '
        Me.IGSTID.HeaderText = "IGSTID"
        Me.IGSTID.Name = "IGSTID"
        Me.IGSTID.Visible = False
        '
        'IGSTPerc
        '
        Me.IGSTPerc.HeaderText = "IGSTPerc"
        Me.IGSTPerc.Name = "IGSTPerc"
        Me.IGSTPerc.Visible = False
        '
        'IGSTAmt
        '
        Me.IGSTAmt.HeaderText = "IGSTAmt"
        Me.IGSTAmt.Name = "IGSTAmt"
        Me.IGSTAmt.Visible = False
        '
        'Action
        '
        Me.Action.HeaderText = ""
        Me.Action.Image = CType(resources.GetObject("Action.Image"), System.Drawing.Image)
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        Me.Action.Width = 40
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.Image = CType(resources.GetObject("del.Image"), System.Drawing.Image)
        Me.del.Name = "del"
        Me.del.Width = 40
        '
        'Pregstrate
        '
        Me.Pregstrate.HeaderText = "PregstRate"
        Me.Pregstrate.Name = "Pregstrate"
        Me.Pregstrate.Visible = False
        '
        'BillVal
        '
        Me.BillVal.HeaderText = "BillVal"
        Me.BillVal.Name = "BillVal"
        Me.BillVal.Visible = False
        '
        'pRDtYPE
        '
        Me.pRDtYPE.HeaderText = "PrdTyp"
        Me.pRDtYPE.Name = "pRDtYPE"
        Me.pRDtYPE.Visible = False
        '
        'CreateSale_Challan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1289, 852)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "CreateSale_Challan"
        Me.Text = "CreateSale_Challan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents cmbsaleid As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtchallandate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtsaledate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcashmemno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtstatecode As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkoffersattached As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtgstno As System.Windows.Forms.TextBox
    Friend WithEvents txtcontactno As System.Windows.Forms.TextBox
    Friend WithEvents txtpartyaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtprdtyp As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtbillvalue As System.Windows.Forms.TextBox
    Friend WithEvents txtpregstrate As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcurrstock As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtigstamt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbigstid As System.Windows.Forms.ComboBox
    Friend WithEvents chkYNIGST As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtmrp As System.Windows.Forms.TextBox
    Friend WithEvents txtgstpercfull As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txthsncode As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtcgstamt As System.Windows.Forms.TextBox
    Friend WithEvents txtcgstperc As System.Windows.Forms.TextBox
    Friend WithEvents txtsgstamt As System.Windows.Forms.TextBox
    Friend WithEvents txtsgstperc As System.Windows.Forms.TextBox
    Friend WithEvents txtprodmainid As System.Windows.Forms.TextBox
    Friend WithEvents txtgodownid As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtitmtotal As System.Windows.Forms.TextBox
    Friend WithEvents txtcompid As System.Windows.Forms.TextBox
    Friend WithEvents txtgroupid As System.Windows.Forms.TextBox
    Friend WithEvents txtproditmid As System.Windows.Forms.TextBox
    Friend WithEvents txtproductid As System.Windows.Forms.TextBox
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtqty As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbprodname As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbgodownid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtgstfrstperc As System.Windows.Forms.TextBox
    Friend WithEvents PrintSalegrid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
