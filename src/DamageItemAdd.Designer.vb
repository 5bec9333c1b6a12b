<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DamageItemAdd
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DamageItemAdd))
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtdamgeno = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtdmgentrydate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnaration = New System.Windows.Forms.TextBox()
        Me.txtprodmainid = New System.Windows.Forms.TextBox()
        Me.txtgodownid = New System.Windows.Forms.TextBox()
        Me.txtcompid = New System.Windows.Forms.TextBox()
        Me.txtgroupid = New System.Windows.Forms.TextBox()
        Me.txtproditmid = New System.Windows.Forms.TextBox()
        Me.txtproductid = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbprodname = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbgodownid = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcurrstock = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnreset = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.txtquanity = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Naration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Godownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grpid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Productid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mainprodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1077, 29)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 28
        Me.txtUsrId.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1306, 26)
        Me.MenuStrip1.TabIndex = 31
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
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtdamgeno)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.dtdmgentrydate)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(21, 29)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(686, 54)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 15)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Damage Memo No."
        '
        'txtdamgeno
        '
        Me.txtdamgeno.Enabled = False
        Me.txtdamgeno.Location = New System.Drawing.Point(147, 20)
        Me.txtdamgeno.Name = "txtdamgeno"
        Me.txtdamgeno.Size = New System.Drawing.Size(275, 21)
        Me.txtdamgeno.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(428, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Entry Date"
        '
        'dtdmgentrydate
        '
        Me.dtdmgentrydate.CustomFormat = "dd/MM/yyyy"
        Me.dtdmgentrydate.Enabled = False
        Me.dtdmgentrydate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtdmgentrydate.Location = New System.Drawing.Point(516, 20)
        Me.dtdmgentrydate.Name = "dtdmgentrydate"
        Me.dtdmgentrydate.Size = New System.Drawing.Size(121, 21)
        Me.dtdmgentrydate.TabIndex = 37
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtnaration)
        Me.GroupBox2.Controls.Add(Me.txtprodmainid)
        Me.GroupBox2.Controls.Add(Me.txtgodownid)
        Me.GroupBox2.Controls.Add(Me.txtcompid)
        Me.GroupBox2.Controls.Add(Me.txtgroupid)
        Me.GroupBox2.Controls.Add(Me.txtproditmid)
        Me.GroupBox2.Controls.Add(Me.txtproductid)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbprodname)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbgodownid)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtcurrstock)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnreset)
        Me.GroupBox2.Controls.Add(Me.btnadd)
        Me.GroupBox2.Controls.Add(Me.txtquanity)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(21, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(963, 109)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Damage Item"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(67, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Naration"
        '
        'txtnaration
        '
        Me.txtnaration.Location = New System.Drawing.Point(154, 82)
        Me.txtnaration.Name = "txtnaration"
        Me.txtnaration.Size = New System.Drawing.Size(612, 21)
        Me.txtnaration.TabIndex = 5
        '
        'txtprodmainid
        '
        Me.txtprodmainid.BackColor = System.Drawing.Color.Red
        Me.txtprodmainid.Location = New System.Drawing.Point(891, 13)
        Me.txtprodmainid.Name = "txtprodmainid"
        Me.txtprodmainid.Size = New System.Drawing.Size(37, 21)
        Me.txtprodmainid.TabIndex = 67
        Me.txtprodmainid.Visible = False
        '
        'txtgodownid
        '
        Me.txtgodownid.BackColor = System.Drawing.Color.Red
        Me.txtgodownid.Location = New System.Drawing.Point(662, 13)
        Me.txtgodownid.Name = "txtgodownid"
        Me.txtgodownid.Size = New System.Drawing.Size(37, 21)
        Me.txtgodownid.TabIndex = 66
        Me.txtgodownid.Visible = False
        '
        'txtcompid
        '
        Me.txtcompid.BackColor = System.Drawing.Color.Red
        Me.txtcompid.Location = New System.Drawing.Point(762, 13)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(37, 21)
        Me.txtcompid.TabIndex = 65
        Me.txtcompid.Visible = False
        '
        'txtgroupid
        '
        Me.txtgroupid.BackColor = System.Drawing.Color.Red
        Me.txtgroupid.Location = New System.Drawing.Point(848, 13)
        Me.txtgroupid.Name = "txtgroupid"
        Me.txtgroupid.Size = New System.Drawing.Size(37, 21)
        Me.txtgroupid.TabIndex = 64
        Me.txtgroupid.Visible = False
        '
        'txtproditmid
        '
        Me.txtproditmid.BackColor = System.Drawing.Color.Red
        Me.txtproditmid.Location = New System.Drawing.Point(914, 13)
        Me.txtproditmid.Name = "txtproditmid"
        Me.txtproditmid.Size = New System.Drawing.Size(37, 21)
        Me.txtproditmid.TabIndex = 63
        Me.txtproditmid.Visible = False
        '
        'txtproductid
        '
        Me.txtproductid.BackColor = System.Drawing.Color.Red
        Me.txtproductid.Location = New System.Drawing.Point(805, 13)
        Me.txtproductid.Name = "txtproductid"
        Me.txtproductid.Size = New System.Drawing.Size(37, 21)
        Me.txtproductid.TabIndex = 62
        Me.txtproductid.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(244, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Product Name"
        '
        'cmbprodname
        '
        Me.cmbprodname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbprodname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbprodname.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbprodname.FormattingEnabled = True
        Me.cmbprodname.Location = New System.Drawing.Point(154, 42)
        Me.cmbprodname.Name = "cmbprodname"
        Me.cmbprodname.Size = New System.Drawing.Size(369, 23)
        Me.cmbprodname.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 15)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Godown Name"
        '
        'cmbgodownid
        '
        Me.cmbgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgodownid.FormattingEnabled = True
        Me.cmbgodownid.Location = New System.Drawing.Point(13, 41)
        Me.cmbgodownid.Name = "cmbgodownid"
        Me.cmbgodownid.Size = New System.Drawing.Size(135, 23)
        Me.cmbgodownid.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(563, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Current Stock"
        '
        'txtcurrstock
        '
        Me.txtcurrstock.Location = New System.Drawing.Point(566, 42)
        Me.txtcurrstock.Name = "txtcurrstock"
        Me.txtcurrstock.ReadOnly = True
        Me.txtcurrstock.Size = New System.Drawing.Size(89, 21)
        Me.txtcurrstock.TabIndex = 3
        Me.txtcurrstock.TabStop = False
        Me.txtcurrstock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(697, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Quantity"
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(876, 40)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(75, 23)
        Me.btnreset.TabIndex = 11
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(795, 40)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(75, 23)
        Me.btnadd.TabIndex = 10
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'txtquanity
        '
        Me.txtquanity.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtquanity.Location = New System.Drawing.Point(677, 42)
        Me.txtquanity.Name = "txtquanity"
        Me.txtquanity.Size = New System.Drawing.Size(89, 21)
        Me.txtquanity.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnsubmit)
        Me.GroupBox1.Controls.Add(Me.DataGridView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1207, 316)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Damage Items"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(1126, 169)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 15
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(1126, 140)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 14
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(1126, 111)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 13
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.ProductName, Me.Quantity, Me.Naration, Me.Godownid, Me.Grpid, Me.Compid, Me.Productid, Me.Itemid, Me.Mainprodid, Me.Action, Me.officeid})
        Me.DataGridView.Location = New System.Drawing.Point(29, 21)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1074, 263)
        Me.DataGridView.TabIndex = 0
        '
        'SLNo
        '
        Me.SLNo.HeaderText = "Sl No"
        Me.SLNo.Name = "SLNo"
        Me.SLNo.ReadOnly = True
        Me.SLNo.Width = 80
        '
        'ProductName
        '
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.ReadOnly = True
        Me.ProductName.Width = 400
        '
        'Quantity
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle3
        Me.Quantity.HeaderText = "Quantity"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        '
        'Naration
        '
        Me.Naration.HeaderText = "Naration"
        Me.Naration.Name = "Naration"
        Me.Naration.ReadOnly = True
        Me.Naration.Width = 250
        '
        'Godownid
        '
        Me.Godownid.HeaderText = "Godownid"
        Me.Godownid.Name = "Godownid"
        Me.Godownid.ReadOnly = True
        Me.Godownid.Visible = False
        '
        'Grpid
        '
        Me.Grpid.HeaderText = "Grpid"
        Me.Grpid.Name = "Grpid"
        Me.Grpid.ReadOnly = True
        Me.Grpid.Visible = False
        '
        'Compid
        '
        Me.Compid.HeaderText = "Compid"
        Me.Compid.Name = "Compid"
        Me.Compid.ReadOnly = True
        Me.Compid.Visible = False
        '
        'Productid
        '
        Me.Productid.HeaderText = "Productid"
        Me.Productid.Name = "Productid"
        Me.Productid.ReadOnly = True
        Me.Productid.Visible = False
        '
        'Itemid
        '
        Me.Itemid.HeaderText = "Itemid"
        Me.Itemid.Name = "Itemid"
        Me.Itemid.ReadOnly = True
        Me.Itemid.Visible = False
        '
        'Mainprodid
        '
        Me.Mainprodid.HeaderText = "Mainprodid"
        Me.Mainprodid.Name = "Mainprodid"
        Me.Mainprodid.ReadOnly = True
        Me.Mainprodid.Visible = False
        '
        'Action
        '
        Me.Action.HeaderText = ""
        Me.Action.Image = CType(resources.GetObject("Action.Image"), System.Drawing.Image)
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        Me.Action.Width = 60
        '
        'officeid
        '
        Me.officeid.HeaderText = "officeid"
        Me.officeid.Name = "officeid"
        Me.officeid.ReadOnly = True
        Me.officeid.Visible = False
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1077, 63)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 37
        Me.txtofficeid.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(798, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(178, 15)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Damage Item Entry Screen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1044, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1067, 110)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 40
        '
        'DamageItemAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1306, 589)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "DamageItemAdd"
        Me.Text = "DamageItemAdd"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SUBMITCRTLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLOSEALTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtdmgentrydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcurrstock As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents txtquanity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtdamgeno As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbprodname As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbgodownid As System.Windows.Forms.ComboBox
    Friend WithEvents txtprodmainid As System.Windows.Forms.TextBox
    Friend WithEvents txtgodownid As System.Windows.Forms.TextBox
    Friend WithEvents txtcompid As System.Windows.Forms.TextBox
    Friend WithEvents txtgroupid As System.Windows.Forms.TextBox
    Friend WithEvents txtproditmid As System.Windows.Forms.TextBox
    Friend WithEvents txtproductid As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtnaration As System.Windows.Forms.TextBox
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Naration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grpid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Productid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Itemid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mainprodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents officeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
