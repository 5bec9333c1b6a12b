<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChallanCancel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChallanCancel))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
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
        Me.Godownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtstatecode = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkoffersattached = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtgstno = New System.Windows.Forms.TextBox()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtpartyaddress = New System.Windows.Forms.TextBox()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.cmbsaleid = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.txtcancelremarks = New System.Windows.Forms.TextBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(1465, 26)
        Me.MenuStrip1.TabIndex = 25
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SUBMITCRTLSToolStripMenuItem
        '
        Me.SUBMITCRTLSToolStripMenuItem.BackColor = System.Drawing.Color.Red
        Me.SUBMITCRTLSToolStripMenuItem.Name = "SUBMITCRTLSToolStripMenuItem"
        Me.SUBMITCRTLSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SUBMITCRTLSToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.SUBMITCRTLSToolStripMenuItem.Text = "DELETE (CRTL S)"
        '
        'CLOSEALTCToolStripMenuItem
        '
        Me.CLOSEALTCToolStripMenuItem.Name = "CLOSEALTCToolStripMenuItem"
        Me.CLOSEALTCToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CLOSEALTCToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CLOSEALTCToolStripMenuItem.Text = "CLOSE (ALT C)"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1394, 60)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 80
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1394, 34)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 79
        Me.txtUsrId.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1227, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1250, 53)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 77
        Me.TextBox1.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label27.Location = New System.Drawing.Point(1056, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(153, 15)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = "Challan Cancel Screen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(794, 431)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.prdcode, Me.ProductName, Me.Quanity, Me.Groupid, Me.Compid, Me.Prodid, Me.Proditmid, Me.Prodmainid, Me.officeid, Me.Action, Me.del, Me.pRDtYPE, Me.Godownid})
        Me.DataGridView.Location = New System.Drawing.Point(15, 19)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(706, 394)
        Me.DataGridView.TabIndex = 1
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quanity.DefaultCellStyle = DataGridViewCellStyle1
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
        Me.Action.Visible = False
        Me.Action.Width = 40
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.Image = CType(resources.GetObject("del.Image"), System.Drawing.Image)
        Me.del.Name = "del"
        Me.del.Visible = False
        Me.del.Width = 40
        '
        'pRDtYPE
        '
        Me.pRDtYPE.HeaderText = "PrdTyp"
        Me.pRDtYPE.Name = "pRDtYPE"
        Me.pRDtYPE.Visible = False
        '
        'Godownid
        '
        Me.Godownid.HeaderText = "Godownid"
        Me.Godownid.Name = "Godownid"
        Me.Godownid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtstatecode)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cmbstate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkoffersattached)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtgstno)
        Me.GroupBox1.Controls.Add(Me.txtcontactno)
        Me.GroupBox1.Controls.Add(Me.txtpartyaddress)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1174, 104)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PartyDetails"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(782, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 15)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "State Code"
        '
        'txtstatecode
        '
        Me.txtstatecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtstatecode.Location = New System.Drawing.Point(866, 45)
        Me.txtstatecode.Name = "txtstatecode"
        Me.txtstatecode.Size = New System.Drawing.Size(61, 21)
        Me.txtstatecode.TabIndex = 44
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(475, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 15)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "State"
        '
        'cmbstate
        '
        Me.cmbstate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(521, 45)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(226, 23)
        Me.cmbstate.TabIndex = 43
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
        Me.Label6.Location = New System.Drawing.Point(804, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "GST NO."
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
        'txtgstno
        '
        Me.txtgstno.Location = New System.Drawing.Point(866, 18)
        Me.txtgstno.Name = "txtgstno"
        Me.txtgstno.Size = New System.Drawing.Size(251, 21)
        Me.txtgstno.TabIndex = 5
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
        Me.GroupBox4.Controls.Add(Me.cmbsaleid)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtsaledate)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(763, 44)
        Me.GroupBox4.TabIndex = 81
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
        'cmbsaleid
        '
        Me.cmbsaleid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbsaleid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbsaleid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbsaleid.FormattingEnabled = True
        Me.cmbsaleid.Location = New System.Drawing.Point(140, 13)
        Me.cmbsaleid.Name = "cmbsaleid"
        Me.cmbsaleid.Size = New System.Drawing.Size(312, 23)
        Me.cmbsaleid.TabIndex = 0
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 626)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Cancel Remarks"
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(987, 620)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 93
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'txtcancelremarks
        '
        Me.txtcancelremarks.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtcancelremarks.Location = New System.Drawing.Point(117, 623)
        Me.txtcancelremarks.Name = "txtcancelremarks"
        Me.txtcancelremarks.Size = New System.Drawing.Size(689, 20)
        Me.txtcancelremarks.TabIndex = 89
        '
        'btnsubmit
        '
        Me.btnsubmit.BackColor = System.Drawing.Color.Red
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.Location = New System.Drawing.Point(822, 620)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 91
        Me.btnsubmit.Text = "DELETE"
        Me.btnsubmit.UseVisualStyleBackColor = False
        '
        'btncancel
        '
        Me.btncancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.Location = New System.Drawing.Point(906, 620)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 92
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'ChallanCancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1465, 679)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.txtcancelremarks)
        Me.Controls.Add(Me.btnsubmit)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "ChallanCancel"
        Me.Text = "ChallanCancel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SUBMITCRTLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLOSEALTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtstatecode As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkoffersattached As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtgstno As System.Windows.Forms.TextBox
    Friend WithEvents txtcontactno As System.Windows.Forms.TextBox
    Friend WithEvents txtpartyaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents cmbsaleid As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtsaledate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtcancelremarks As System.Windows.Forms.TextBox
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents prdcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quanity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proditmid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodmainid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents officeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents del As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents pRDtYPE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godownid As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
