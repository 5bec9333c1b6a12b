Partial Class ChallanEntryEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChallanEntryEdit))
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.prdReport = New System.Windows.Forms.PrintDialog()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtbillvatamt = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbbillvatid = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkynbillvat = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnmerge = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtbalanceamt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtamountpaid = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtpayableamt = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtdiscOfferamt = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdiscountamt = New System.Windows.Forms.TextBox()
        Me.txtsaletotalvalue = New System.Windows.Forms.TextBox()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quanity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YNVat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VATPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vatid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Godownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proditmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodmainid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferSettingid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtavailamt = New System.Windows.Forms.TextBox()
        Me.txtcreditamt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkoffersattached = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtcstno = New System.Windows.Forms.TextBox()
        Me.txtvatno = New System.Windows.Forms.TextBox()
        Me.txtmobileno = New System.Windows.Forms.TextBox()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtpartyaddress = New System.Windows.Forms.TextBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.cmbchallanid = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcreditdays = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1340, 26)
        Me.MenuStrip1.TabIndex = 21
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
        'prdReport
        '
        Me.prdReport.UseEXDialog = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(998, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1021, 51)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 51
        Me.TextBox1.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label27.Location = New System.Drawing.Point(827, 33)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 15)
        Me.Label27.TabIndex = 50
        Me.Label27.Text = "Challan Edit Screen"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1172, 33)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 54
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1119, 31)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 53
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
        Me.GroupBox2.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1174, 75)
        Me.GroupBox2.TabIndex = 57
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtbillvatamt)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.cmbbillvatid)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.chkynbillvat)
        Me.GroupBox5.Controls.Add(Me.PrintSalegrid)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtbalanceamt)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtamountpaid)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.txtpayableamt)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.txtdiscOfferamt)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.txtdiscountamt)
        Me.GroupBox5.Controls.Add(Me.txtsaletotalvalue)
        Me.GroupBox5.Controls.Add(Me.DataGridView)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 271)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1174, 395)
        Me.GroupBox5.TabIndex = 56
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Products Taken for Sale"
        '
        'txtbillvatamt
        '
        Me.txtbillvatamt.Location = New System.Drawing.Point(844, 281)
        Me.txtbillvatamt.Name = "txtbillvatamt"
        Me.txtbillvatamt.ReadOnly = True
        Me.txtbillvatamt.Size = New System.Drawing.Size(139, 21)
        Me.txtbillvatamt.TabIndex = 62
        Me.txtbillvatamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(561, 289)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 15)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "Select VAT"
        '
        'cmbbillvatid
        '
        Me.cmbbillvatid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbbillvatid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbillvatid.Enabled = False
        Me.cmbbillvatid.FormattingEnabled = True
        Me.cmbbillvatid.Location = New System.Drawing.Point(645, 284)
        Me.cmbbillvatid.Name = "cmbbillvatid"
        Me.cmbbillvatid.Size = New System.Drawing.Size(105, 23)
        Me.cmbbillvatid.TabIndex = 59
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(756, 284)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 15)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "YN VAT"
        '
        'chkynbillvat
        '
        Me.chkynbillvat.AutoSize = True
        Me.chkynbillvat.Enabled = False
        Me.chkynbillvat.Location = New System.Drawing.Point(818, 287)
        Me.chkynbillvat.Name = "chkynbillvat"
        Me.chkynbillvat.Size = New System.Drawing.Size(15, 14)
        Me.chkynbillvat.TabIndex = 58
        Me.chkynbillvat.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(186, 672)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 39
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'PrintSalegrid
        '
        Me.PrintSalegrid.AllowUserToAddRows = False
        Me.PrintSalegrid.AllowUserToDeleteRows = False
        Me.PrintSalegrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.PrintSalegrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintSalegrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.PrintSalegrid.Location = New System.Drawing.Point(174, 67)
        Me.PrintSalegrid.Name = "PrintSalegrid"
        Me.PrintSalegrid.ReadOnly = True
        Me.PrintSalegrid.RowHeadersVisible = False
        Me.PrintSalegrid.Size = New System.Drawing.Size(299, 79)
        Me.PrintSalegrid.TabIndex = 38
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
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle111
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity Sold"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle112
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
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle113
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
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(641, 672)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 37
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnmerge
        '
        Me.btnmerge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmerge.Location = New System.Drawing.Point(657, 672)
        Me.btnmerge.Name = "btnmerge"
        Me.btnmerge.Size = New System.Drawing.Size(45, 23)
        Me.btnmerge.TabIndex = 36
        Me.btnmerge.Text = "Merge"
        Me.btnmerge.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(750, 228)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 15)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Sale Amount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(753, 368)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 15)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Due Amount"
        '
        'txtbalanceamt
        '
        Me.txtbalanceamt.Location = New System.Drawing.Point(844, 365)
        Me.txtbalanceamt.Name = "txtbalanceamt"
        Me.txtbalanceamt.ReadOnly = True
        Me.txtbalanceamt.Size = New System.Drawing.Size(139, 21)
        Me.txtbalanceamt.TabIndex = 33
        Me.txtbalanceamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(750, 343)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Paid Amount"
        '
        'txtamountpaid
        '
        Me.txtamountpaid.Location = New System.Drawing.Point(844, 340)
        Me.txtamountpaid.Name = "txtamountpaid"
        Me.txtamountpaid.ReadOnly = True
        Me.txtamountpaid.Size = New System.Drawing.Size(139, 21)
        Me.txtamountpaid.TabIndex = 28
        Me.txtamountpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(728, 316)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Payable Amount"
        '
        'txtpayableamt
        '
        Me.txtpayableamt.Location = New System.Drawing.Point(844, 313)
        Me.txtpayableamt.Name = "txtpayableamt"
        Me.txtpayableamt.ReadOnly = True
        Me.txtpayableamt.Size = New System.Drawing.Size(139, 21)
        Me.txtpayableamt.TabIndex = 30
        Me.txtpayableamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(72, 272)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 15)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Offer Discount Amount"
        Me.Label20.Visible = False
        '
        'txtdiscOfferamt
        '
        Me.txtdiscOfferamt.Location = New System.Drawing.Point(228, 269)
        Me.txtdiscOfferamt.Name = "txtdiscOfferamt"
        Me.txtdiscOfferamt.ReadOnly = True
        Me.txtdiscOfferamt.Size = New System.Drawing.Size(139, 21)
        Me.txtdiscOfferamt.TabIndex = 26
        Me.txtdiscOfferamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtdiscOfferamt.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(698, 256)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(140, 15)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Bill Discount Amount"
        '
        'txtdiscountamt
        '
        Me.txtdiscountamt.Location = New System.Drawing.Point(844, 253)
        Me.txtdiscountamt.Name = "txtdiscountamt"
        Me.txtdiscountamt.ReadOnly = True
        Me.txtdiscountamt.Size = New System.Drawing.Size(139, 21)
        Me.txtdiscountamt.TabIndex = 25
        Me.txtdiscountamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsaletotalvalue
        '
        Me.txtsaletotalvalue.Location = New System.Drawing.Point(844, 226)
        Me.txtsaletotalvalue.Name = "txtsaletotalvalue"
        Me.txtsaletotalvalue.ReadOnly = True
        Me.txtsaletotalvalue.Size = New System.Drawing.Size(139, 21)
        Me.txtsaletotalvalue.TabIndex = 13
        Me.txtsaletotalvalue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btncancel
        '
        Me.btncancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.Location = New System.Drawing.Point(560, 672)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 11
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.Location = New System.Drawing.Point(476, 672)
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
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNO, Me.GodownName, Me.ProductName, Me.Quanity, Me.CostPrice, Me.YNVat, Me.VATPerc, Me.TotalPrice, Me.Vatid, Me.Godownid, Me.Groupid, Me.Compid, Me.Prodid, Me.Proditmid, Me.Prodmainid, Me.Description, Me.OfferSettingid, Me.officeid})
        Me.DataGridView.Location = New System.Drawing.Point(11, 23)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1052, 201)
        Me.DataGridView.TabIndex = 0
        '
        'SLNO
        '
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SLNO.DefaultCellStyle = DataGridViewCellStyle114
        Me.SLNO.HeaderText = "SL No"
        Me.SLNO.Name = "SLNO"
        Me.SLNO.Width = 40
        '
        'GodownName
        '
        Me.GodownName.HeaderText = "Godown"
        Me.GodownName.Name = "GodownName"
        Me.GodownName.ReadOnly = True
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
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quanity.DefaultCellStyle = DataGridViewCellStyle115
        Me.Quanity.HeaderText = "Quantity Sold"
        Me.Quanity.Name = "Quanity"
        '
        'CostPrice
        '
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostPrice.DefaultCellStyle = DataGridViewCellStyle116
        Me.CostPrice.HeaderText = "Unit Cost Price"
        Me.CostPrice.Name = "CostPrice"
        '
        'YNVat
        '
        Me.YNVat.HeaderText = "YN VAT"
        Me.YNVat.Name = "YNVat"
        Me.YNVat.ReadOnly = True
        Me.YNVat.Width = 50
        '
        'VATPerc
        '
        Me.VATPerc.HeaderText = "Vat Perc"
        Me.VATPerc.Name = "VATPerc"
        Me.VATPerc.ReadOnly = True
        Me.VATPerc.Width = 50
        '
        'TotalPrice
        '
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle117
        Me.TotalPrice.HeaderText = "Total Sale Price"
        Me.TotalPrice.Name = "TotalPrice"
        '
        'Vatid
        '
        Me.Vatid.HeaderText = "Vatid"
        Me.Vatid.Name = "Vatid"
        Me.Vatid.ReadOnly = True
        Me.Vatid.Visible = False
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
        'Description
        '
        Me.Description.HeaderText = "Descriptionforoffermerge"
        Me.Description.Name = "Description"
        Me.Description.Visible = False
        '
        'OfferSettingid
        '
        Me.OfferSettingid.HeaderText = "OfferSettingid"
        Me.OfferSettingid.Name = "OfferSettingid"
        Me.OfferSettingid.Visible = False
        '
        'officeid
        '
        Me.officeid.HeaderText = "officeid"
        Me.officeid.Name = "officeid"
        Me.officeid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtavailamt)
        Me.GroupBox1.Controls.Add(Me.txtcreditamt)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkoffersattached)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtcstno)
        Me.GroupBox1.Controls.Add(Me.txtvatno)
        Me.GroupBox1.Controls.Add(Me.txtmobileno)
        Me.GroupBox1.Controls.Add(Me.txtcontactno)
        Me.GroupBox1.Controls.Add(Me.txtpartyaddress)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1174, 104)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PartyDetails"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(829, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(101, 15)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Available Limit"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(583, 73)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(113, 15)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Credit Limit Amt."
        '
        'txtavailamt
        '
        Me.txtavailamt.Location = New System.Drawing.Point(938, 69)
        Me.txtavailamt.Name = "txtavailamt"
        Me.txtavailamt.Size = New System.Drawing.Size(116, 21)
        Me.txtavailamt.TabIndex = 38
        Me.txtavailamt.TabStop = False
        Me.txtavailamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcreditamt
        '
        Me.txtcreditamt.Location = New System.Drawing.Point(701, 69)
        Me.txtcreditamt.Name = "txtcreditamt"
        Me.txtcreditamt.ReadOnly = True
        Me.txtcreditamt.Size = New System.Drawing.Size(116, 21)
        Me.txtcreditamt.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Attach Offers"
        Me.Label2.Visible = False
        '
        'chkoffersattached
        '
        Me.chkoffersattached.AutoSize = True
        Me.chkoffersattached.Location = New System.Drawing.Point(47, 85)
        Me.chkoffersattached.Name = "chkoffersattached"
        Me.chkoffersattached.Size = New System.Drawing.Size(15, 14)
        Me.chkoffersattached.TabIndex = 6
        Me.chkoffersattached.UseVisualStyleBackColor = True
        Me.chkoffersattached.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "PARTY NAME"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(816, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "CST NO."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(461, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "VAT NO."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(787, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "MOBILE NO."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(423, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "CONTACT NO."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "ADDRESS"
        '
        'txtcstno
        '
        Me.txtcstno.Location = New System.Drawing.Point(878, 42)
        Me.txtcstno.Name = "txtcstno"
        Me.txtcstno.Size = New System.Drawing.Size(251, 21)
        Me.txtcstno.TabIndex = 5
        '
        'txtvatno
        '
        Me.txtvatno.Location = New System.Drawing.Point(521, 41)
        Me.txtvatno.Name = "txtvatno"
        Me.txtvatno.Size = New System.Drawing.Size(251, 21)
        Me.txtvatno.TabIndex = 4
        '
        'txtmobileno
        '
        Me.txtmobileno.Location = New System.Drawing.Point(878, 15)
        Me.txtmobileno.Name = "txtmobileno"
        Me.txtmobileno.Size = New System.Drawing.Size(251, 21)
        Me.txtmobileno.TabIndex = 3
        '
        'txtcontactno
        '
        Me.txtcontactno.Location = New System.Drawing.Point(521, 14)
        Me.txtcontactno.Name = "txtcontactno"
        Me.txtcontactno.Size = New System.Drawing.Size(251, 21)
        Me.txtcontactno.TabIndex = 2
        '
        'txtpartyaddress
        '
        Me.txtpartyaddress.Location = New System.Drawing.Point(105, 39)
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
        Me.cmbpartyid.Enabled = False
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(105, 12)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(312, 23)
        Me.cmbpartyid.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnshow)
        Me.GroupBox4.Controls.Add(Me.cmbchallanid)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtsaledate)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 31)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(763, 44)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(470, 13)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 1
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'cmbchallanid
        '
        Me.cmbchallanid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbchallanid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbchallanid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbchallanid.FormattingEnabled = True
        Me.cmbchallanid.Location = New System.Drawing.Point(140, 13)
        Me.cmbchallanid.Name = "cmbchallanid"
        Me.cmbchallanid.Size = New System.Drawing.Size(312, 23)
        Me.cmbchallanid.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(586, 18)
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
        Me.dtsaledate.Location = New System.Drawing.Point(629, 15)
        Me.dtsaledate.Name = "dtsaledate"
        Me.dtsaledate.Size = New System.Drawing.Size(121, 21)
        Me.dtsaledate.TabIndex = 37
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 15)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Challan Memo No."
        '
        'txtcreditdays
        '
        Me.txtcreditdays.Location = New System.Drawing.Point(1172, 69)
        Me.txtcreditdays.Name = "txtcreditdays"
        Me.txtcreditdays.Size = New System.Drawing.Size(47, 20)
        Me.txtcreditdays.TabIndex = 59
        Me.txtcreditdays.Visible = False
        '
        'ChallanEntryEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1340, 742)
        Me.Controls.Add(Me.txtcreditdays)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnmerge)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnsubmit)
        Me.Controls.Add(Me.btncancel)
        Me.Name = "ChallanEntryEdit"
        Me.Text = "ChallanEntryEdit"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PrintSalegrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
