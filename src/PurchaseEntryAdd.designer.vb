Partial Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PurchaseEntryAdd))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcashmemno = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtsystemdate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtinvnumb = New System.Windows.Forms.TextBox()
        Me.dtinvdate = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtgstno = New System.Windows.Forms.TextBox()
        Me.txtvatno = New System.Windows.Forms.TextBox()
        Me.txtmobileno = New System.Windows.Forms.TextBox()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtpartyaddress = New System.Windows.Forms.TextBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtprdtyp = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtigstamt = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbigstid = New System.Windows.Forms.ComboBox()
        Me.chkYNIGST = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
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
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtunitprice = New System.Windows.Forms.TextBox()
        Me.btnprodadd = New System.Windows.Forms.Button()
        Me.txtcompid = New System.Windows.Forms.TextBox()
        Me.txtgroupid = New System.Windows.Forms.TextBox()
        Me.txtproditmid = New System.Windows.Forms.TextBox()
        Me.txtproductid = New System.Windows.Forms.TextBox()
        Me.btnreset = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtqty = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbprodname = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbgodownid = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btncalculate = New System.Windows.Forms.Button()
        Me.txtpurchtotalvalue = New System.Windows.Forms.TextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.GodownName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quanity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MRP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGSTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SGSTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGSTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CGSTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGSTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Godownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proditmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodmainid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.del = New System.Windows.Forms.DataGridViewImageColumn()
        Me.HSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prd_Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1281, 26)
        Me.MenuStrip1.TabIndex = 18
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtsaledate)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtcashmemno)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 25)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(610, 44)
        Me.GroupBox4.TabIndex = 27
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
        Me.Label10.Size = New System.Drawing.Size(137, 15)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Purchase Memo No."
        '
        'txtcashmemno
        '
        Me.txtcashmemno.Enabled = False
        Me.txtcashmemno.Location = New System.Drawing.Point(152, 13)
        Me.txtcashmemno.Name = "txtcashmemno"
        Me.txtcashmemno.Size = New System.Drawing.Size(269, 21)
        Me.txtcashmemno.TabIndex = 35
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1186, 29)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 28
        Me.txtUsrId.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dtsystemdate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtinvnumb)
        Me.GroupBox2.Controls.Add(Me.dtinvdate)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(825, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 162)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PurchaseDetails"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 15)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "System Entry"
        '
        'dtsystemdate
        '
        Me.dtsystemdate.CustomFormat = "dd/MM/yyyy"
        Me.dtsystemdate.Enabled = False
        Me.dtsystemdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtsystemdate.Location = New System.Drawing.Point(100, 89)
        Me.dtsystemdate.Name = "dtsystemdate"
        Me.dtsystemdate.Size = New System.Drawing.Size(121, 21)
        Me.dtsystemdate.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "INV. NO."
        '
        'txtinvnumb
        '
        Me.txtinvnumb.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtinvnumb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinvnumb.Location = New System.Drawing.Point(97, 19)
        Me.txtinvnumb.Name = "txtinvnumb"
        Me.txtinvnumb.Size = New System.Drawing.Size(251, 21)
        Me.txtinvnumb.TabIndex = 6
        '
        'dtinvdate
        '
        Me.dtinvdate.CustomFormat = "dd/MM/yyyy"
        Me.dtinvdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtinvdate.Location = New System.Drawing.Point(97, 55)
        Me.dtinvdate.Name = "dtinvdate"
        Me.dtinvdate.Size = New System.Drawing.Size(121, 21)
        Me.dtinvdate.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 15)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "INV. DATE"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1126, 29)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 33
        Me.txtofficeid.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(782, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 15)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Purchase Entry Screen"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(658, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 13)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(681, 49)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 40
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtgstno)
        Me.GroupBox1.Controls.Add(Me.txtvatno)
        Me.GroupBox1.Controls.Add(Me.txtmobileno)
        Me.GroupBox1.Controls.Add(Me.txtcontactno)
        Me.GroupBox1.Controls.Add(Me.txtpartyaddress)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(797, 166)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PartyDetails"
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
        Me.Label6.Location = New System.Drawing.Point(459, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "GST NO."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(461, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "VAT NO."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(433, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "MOBILE NO."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(423, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "CONTACT NO."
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
        Me.txtgstno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtgstno.Location = New System.Drawing.Point(521, 132)
        Me.txtgstno.Name = "txtgstno"
        Me.txtgstno.Size = New System.Drawing.Size(251, 21)
        Me.txtgstno.TabIndex = 5
        '
        'txtvatno
        '
        Me.txtvatno.Location = New System.Drawing.Point(521, 94)
        Me.txtvatno.Name = "txtvatno"
        Me.txtvatno.Size = New System.Drawing.Size(251, 21)
        Me.txtvatno.TabIndex = 4
        '
        'txtmobileno
        '
        Me.txtmobileno.Location = New System.Drawing.Point(521, 58)
        Me.txtmobileno.Name = "txtmobileno"
        Me.txtmobileno.Size = New System.Drawing.Size(251, 21)
        Me.txtmobileno.TabIndex = 3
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtprdtyp)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtigstamt)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.cmbigstid)
        Me.GroupBox3.Controls.Add(Me.chkYNIGST)
        Me.GroupBox3.Controls.Add(Me.Label16)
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
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtunitprice)
        Me.GroupBox3.Controls.Add(Me.btnprodadd)
        Me.GroupBox3.Controls.Add(Me.txtcompid)
        Me.GroupBox3.Controls.Add(Me.txtgroupid)
        Me.GroupBox3.Controls.Add(Me.txtproditmid)
        Me.GroupBox3.Controls.Add(Me.txtproductid)
        Me.GroupBox3.Controls.Add(Me.btnreset)
        Me.GroupBox3.Controls.Add(Me.btnAdd)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtqty)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.cmbprodname)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cmbgodownid)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 247)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1178, 124)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Purchase"
        '
        'txtprdtyp
        '
        Me.txtprdtyp.BackColor = System.Drawing.Color.Red
        Me.txtprdtyp.Location = New System.Drawing.Point(916, 91)
        Me.txtprdtyp.Name = "txtprdtyp"
        Me.txtprdtyp.Size = New System.Drawing.Size(37, 21)
        Me.txtprdtyp.TabIndex = 119
        Me.txtprdtyp.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1045, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 15)
        Me.Label18.TabIndex = 116
        Me.Label18.Text = "IGST Amt."
        '
        'txtigstamt
        '
        Me.txtigstamt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtigstamt.Enabled = False
        Me.txtigstamt.Location = New System.Drawing.Point(1048, 43)
        Me.txtigstamt.Name = "txtigstamt"
        Me.txtigstamt.Size = New System.Drawing.Size(61, 21)
        Me.txtigstamt.TabIndex = 115
        Me.txtigstamt.TabStop = False
        Me.txtigstamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(969, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 15)
        Me.Label20.TabIndex = 114
        Me.Label20.Text = "IGST Perc."
        '
        'cmbigstid
        '
        Me.cmbigstid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbigstid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbigstid.FormattingEnabled = True
        Me.cmbigstid.Location = New System.Drawing.Point(972, 41)
        Me.cmbigstid.Name = "cmbigstid"
        Me.cmbigstid.Size = New System.Drawing.Size(65, 23)
        Me.cmbigstid.TabIndex = 113
        '
        'chkYNIGST
        '
        Me.chkYNIGST.AutoSize = True
        Me.chkYNIGST.Enabled = False
        Me.chkYNIGST.Location = New System.Drawing.Point(976, 45)
        Me.chkYNIGST.Name = "chkYNIGST"
        Me.chkYNIGST.Size = New System.Drawing.Size(66, 19)
        Me.chkYNIGST.TabIndex = 112
        Me.chkYNIGST.Text = "IGSTP"
        Me.chkYNIGST.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(25, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Unit MRP "
        '
        'txtmrp
        '
        Me.txtmrp.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtmrp.Location = New System.Drawing.Point(11, 91)
        Me.txtmrp.Name = "txtmrp"
        Me.txtmrp.Size = New System.Drawing.Size(112, 21)
        Me.txtmrp.TabIndex = 11
        '
        'txtgstpercfull
        '
        Me.txtgstpercfull.Location = New System.Drawing.Point(1001, 89)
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
        Me.Label32.Location = New System.Drawing.Point(878, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(78, 15)
        Me.Label32.TabIndex = 95
        Me.Label32.Text = "HSN CODE"
        '
        'txthsncode
        '
        Me.txthsncode.Location = New System.Drawing.Point(874, 43)
        Me.txthsncode.Name = "txthsncode"
        Me.txthsncode.ReadOnly = True
        Me.txthsncode.Size = New System.Drawing.Size(82, 21)
        Me.txthsncode.TabIndex = 94
        Me.txthsncode.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(800, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 15)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "Cgst Amt,"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(724, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(57, 15)
        Me.Label36.TabIndex = 92
        Me.Label36.Text = "Cgst(%)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(652, 23)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 15)
        Me.Label34.TabIndex = 91
        Me.Label34.Text = "Sgst Amt,"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(580, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 15)
        Me.Label33.TabIndex = 90
        Me.Label33.Text = "Sgst(%)"
        '
        'txtcgstamt
        '
        Me.txtcgstamt.Location = New System.Drawing.Point(803, 43)
        Me.txtcgstamt.Name = "txtcgstamt"
        Me.txtcgstamt.ReadOnly = True
        Me.txtcgstamt.Size = New System.Drawing.Size(64, 21)
        Me.txtcgstamt.TabIndex = 89
        Me.txtcgstamt.TabStop = False
        '
        'txtcgstperc
        '
        Me.txtcgstperc.Location = New System.Drawing.Point(723, 43)
        Me.txtcgstperc.Name = "txtcgstperc"
        Me.txtcgstperc.ReadOnly = True
        Me.txtcgstperc.Size = New System.Drawing.Size(64, 21)
        Me.txtcgstperc.TabIndex = 88
        Me.txtcgstperc.TabStop = False
        '
        'txtsgstamt
        '
        Me.txtsgstamt.Location = New System.Drawing.Point(650, 43)
        Me.txtsgstamt.Name = "txtsgstamt"
        Me.txtsgstamt.ReadOnly = True
        Me.txtsgstamt.Size = New System.Drawing.Size(64, 21)
        Me.txtsgstamt.TabIndex = 87
        Me.txtsgstamt.TabStop = False
        '
        'txtsgstperc
        '
        Me.txtsgstperc.Location = New System.Drawing.Point(577, 43)
        Me.txtsgstperc.Name = "txtsgstperc"
        Me.txtsgstperc.ReadOnly = True
        Me.txtsgstperc.Size = New System.Drawing.Size(64, 21)
        Me.txtsgstperc.TabIndex = 86
        Me.txtsgstperc.TabStop = False
        '
        'txtprodmainid
        '
        Me.txtprodmainid.BackColor = System.Drawing.Color.Red
        Me.txtprodmainid.Location = New System.Drawing.Point(873, 90)
        Me.txtprodmainid.Name = "txtprodmainid"
        Me.txtprodmainid.Size = New System.Drawing.Size(37, 21)
        Me.txtprodmainid.TabIndex = 61
        Me.txtprodmainid.Visible = False
        '
        'txtgodownid
        '
        Me.txtgodownid.BackColor = System.Drawing.Color.Red
        Me.txtgodownid.Location = New System.Drawing.Point(958, 90)
        Me.txtgodownid.Name = "txtgodownid"
        Me.txtgodownid.Size = New System.Drawing.Size(37, 21)
        Me.txtgodownid.TabIndex = 60
        Me.txtgodownid.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(393, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 15)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Item Total"
        '
        'txtitmtotal
        '
        Me.txtitmtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtitmtotal.Enabled = False
        Me.txtitmtotal.Location = New System.Drawing.Point(362, 91)
        Me.txtitmtotal.Name = "txtitmtotal"
        Me.txtitmtotal.Size = New System.Drawing.Size(135, 21)
        Me.txtitmtotal.TabIndex = 14
        Me.txtitmtotal.TabStop = False
        Me.txtitmtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(237, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 15)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Unit Cost Price"
        '
        'txtunitprice
        '
        Me.txtunitprice.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtunitprice.Location = New System.Drawing.Point(223, 91)
        Me.txtunitprice.Name = "txtunitprice"
        Me.txtunitprice.Size = New System.Drawing.Size(133, 21)
        Me.txtunitprice.TabIndex = 13
        '
        'btnprodadd
        '
        Me.btnprodadd.Image = CType(resources.GetObject("btnprodadd.Image"), System.Drawing.Image)
        Me.btnprodadd.Location = New System.Drawing.Point(535, 15)
        Me.btnprodadd.Name = "btnprodadd"
        Me.btnprodadd.Size = New System.Drawing.Size(25, 23)
        Me.btnprodadd.TabIndex = 49
        Me.btnprodadd.UseVisualStyleBackColor = True
        '
        'txtcompid
        '
        Me.txtcompid.BackColor = System.Drawing.Color.Red
        Me.txtcompid.Location = New System.Drawing.Point(696, 90)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(37, 21)
        Me.txtcompid.TabIndex = 29
        Me.txtcompid.Visible = False
        '
        'txtgroupid
        '
        Me.txtgroupid.BackColor = System.Drawing.Color.Red
        Me.txtgroupid.Location = New System.Drawing.Point(785, 90)
        Me.txtgroupid.Name = "txtgroupid"
        Me.txtgroupid.Size = New System.Drawing.Size(37, 21)
        Me.txtgroupid.TabIndex = 28
        Me.txtgroupid.Visible = False
        '
        'txtproditmid
        '
        Me.txtproditmid.BackColor = System.Drawing.Color.Red
        Me.txtproditmid.Location = New System.Drawing.Point(827, 90)
        Me.txtproditmid.Name = "txtproditmid"
        Me.txtproditmid.Size = New System.Drawing.Size(37, 21)
        Me.txtproditmid.TabIndex = 27
        Me.txtproditmid.Visible = False
        '
        'txtproductid
        '
        Me.txtproductid.BackColor = System.Drawing.Color.Red
        Me.txtproductid.Location = New System.Drawing.Point(739, 90)
        Me.txtproductid.Name = "txtproductid"
        Me.txtproductid.Size = New System.Drawing.Size(37, 21)
        Me.txtproductid.TabIndex = 26
        Me.txtproductid.Visible = False
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(602, 87)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(79, 23)
        Me.btnreset.TabIndex = 16
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(521, 88)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 15
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(152, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "QTY."
        '
        'txtqty
        '
        Me.txtqty.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtqty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqty.Location = New System.Drawing.Point(129, 91)
        Me.txtqty.Name = "txtqty"
        Me.txtqty.Size = New System.Drawing.Size(86, 21)
        Me.txtqty.TabIndex = 12
        Me.txtqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(191, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 15)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Product Name"
        '
        'cmbprodname
        '
        Me.cmbprodname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbprodname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbprodname.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbprodname.FormattingEnabled = True
        Me.cmbprodname.Location = New System.Drawing.Point(123, 41)
        Me.cmbprodname.Name = "cmbprodname"
        Me.cmbprodname.Size = New System.Drawing.Size(438, 23)
        Me.cmbprodname.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 15)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Godown Name"
        '
        'cmbgodownid
        '
        Me.cmbgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgodownid.FormattingEnabled = True
        Me.cmbgodownid.Location = New System.Drawing.Point(9, 41)
        Me.cmbgodownid.Name = "cmbgodownid"
        Me.cmbgodownid.Size = New System.Drawing.Size(108, 23)
        Me.cmbgodownid.TabIndex = 8
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btncalculate)
        Me.GroupBox5.Controls.Add(Me.txtpurchtotalvalue)
        Me.GroupBox5.Controls.Add(Me.btnclose)
        Me.GroupBox5.Controls.Add(Me.btncancel)
        Me.GroupBox5.Controls.Add(Me.btnsubmit)
        Me.GroupBox5.Controls.Add(Me.DataGridView)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 377)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1238, 335)
        Me.GroupBox5.TabIndex = 44
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Products Purchased"
        '
        'btncalculate
        '
        Me.btncalculate.Location = New System.Drawing.Point(498, 303)
        Me.btncalculate.Name = "btncalculate"
        Me.btncalculate.Size = New System.Drawing.Size(75, 23)
        Me.btncalculate.TabIndex = 14
        Me.btncalculate.Text = "Calculate"
        Me.btncalculate.UseVisualStyleBackColor = True
        '
        'txtpurchtotalvalue
        '
        Me.txtpurchtotalvalue.Location = New System.Drawing.Point(991, 303)
        Me.txtpurchtotalvalue.Name = "txtpurchtotalvalue"
        Me.txtpurchtotalvalue.ReadOnly = True
        Me.txtpurchtotalvalue.Size = New System.Drawing.Size(139, 21)
        Me.txtpurchtotalvalue.TabIndex = 13
        Me.txtpurchtotalvalue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(762, 303)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 12
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(674, 303)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(586, 303)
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
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownName, Me.PType, Me.ProductName, Me.Quanity, Me.MRP, Me.CostPrice, Me.SGSTP, Me.SGSTA, Me.CGSTP, Me.CGSTA, Me.IGSTID, Me.IGSTP, Me.IGSTA, Me.TotalPrice, Me.Godownid, Me.Groupid, Me.Compid, Me.Prodid, Me.Proditmid, Me.Prodmainid, Me.officeid, Me.Action, Me.del, Me.HSN, Me.Prd_Typ})
        Me.DataGridView.Location = New System.Drawing.Point(5, 23)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1227, 275)
        Me.DataGridView.TabIndex = 0
        '
        'GodownName
        '
        Me.GodownName.HeaderText = "Godown"
        Me.GodownName.Name = "GodownName"
        Me.GodownName.ReadOnly = True
        Me.GodownName.Width = 80
        '
        'PType
        '
        Me.PType.HeaderText = "Prd. Type"
        Me.PType.Name = "PType"
        Me.PType.ReadOnly = True
        Me.PType.Visible = False
        Me.PType.Width = 150
        '
        'ProductName
        '
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.ReadOnly = True
        Me.ProductName.Width = 250
        '
        'Quanity
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quanity.DefaultCellStyle = DataGridViewCellStyle3
        Me.Quanity.HeaderText = "Quantity"
        Me.Quanity.Name = "Quanity"
        Me.Quanity.Width = 60
        '
        'MRP
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MRP.DefaultCellStyle = DataGridViewCellStyle4
        Me.MRP.HeaderText = "MRP"
        Me.MRP.Name = "MRP"
        Me.MRP.ReadOnly = True
        Me.MRP.Width = 80
        '
        'CostPrice
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostPrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.CostPrice.HeaderText = "Unit Cost Price"
        Me.CostPrice.Name = "CostPrice"
        Me.CostPrice.Width = 60
        '
        'SGSTP
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SGSTP.DefaultCellStyle = DataGridViewCellStyle6
        Me.SGSTP.HeaderText = "SGST Perc."
        Me.SGSTP.Name = "SGSTP"
        Me.SGSTP.ReadOnly = True
        Me.SGSTP.Width = 60
        '
        'SGSTA
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SGSTA.DefaultCellStyle = DataGridViewCellStyle7
        Me.SGSTA.HeaderText = "SGST Amt."
        Me.SGSTA.Name = "SGSTA"
        Me.SGSTA.ReadOnly = True
        Me.SGSTA.Width = 80
        '
        'CGSTP
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CGSTP.DefaultCellStyle = DataGridViewCellStyle8
        Me.CGSTP.HeaderText = "CGST Perc."
        Me.CGSTP.Name = "CGSTP"
        Me.CGSTP.ReadOnly = True
        Me.CGSTP.Width = 80
        '
        'CGSTA
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CGSTA.DefaultCellStyle = DataGridViewCellStyle9
        Me.CGSTA.HeaderText = "CGST Amt."
        Me.CGSTA.Name = "CGSTA"
        Me.CGSTA.ReadOnly = True
        Me.CGSTA.Width = 80
        '
        'IGSTID
        '
        Me.IGSTID.HeaderText = "IGSTID"
        Me.IGSTID.Name = "IGSTID"
        Me.IGSTID.Visible = False
        '
        'IGSTP
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IGSTP.DefaultCellStyle = DataGridViewCellStyle10
        Me.IGSTP.HeaderText = "IGST Perc."
        Me.IGSTP.Name = "IGSTP"
        Me.IGSTP.ReadOnly = True
        Me.IGSTP.Width = 80
        '
        'IGSTA
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IGSTA.DefaultCellStyle = DataGridViewCellStyle1
        Me.IGSTA.HeaderText = "IGST Amt."
        Me.IGSTA.Name = "IGSTA"
        Me.IGSTA.ReadOnly = True
        Me.IGSTA.Width = 80
        '
        'TotalPrice
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.TotalPrice.HeaderText = "Total Cost Price"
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
        'HSN
        '
        Me.HSN.HeaderText = "HSN"
        Me.HSN.Name = "HSN"
        Me.HSN.Visible = False
        '
        'Prd_Typ
        '
        Me.Prd_Typ.HeaderText = "Prd_typ"
        Me.Prd_Typ.Name = "Prd_Typ"
        Me.Prd_Typ.Visible = False
        '
        'PurchaseEntryAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1281, 750)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "PurchaseEntryAdd"
        Me.Text = "PurchaseEntryAdd"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
