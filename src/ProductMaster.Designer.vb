<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductMaster))
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtgstperc = New System.Windows.Forms.TextBox()
        Me.txthsncode = New System.Windows.Forms.TextBox()
        Me.cmbprodid = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtbenchmark = New System.Windows.Forms.TextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkynactive = New System.Windows.Forms.CheckBox()
        Me.cmbitemid = New System.Windows.Forms.ComboBox()
        Me.cmbcompid = New System.Windows.Forms.ComboBox()
        Me.cmbgroupid = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbfullproduct = New System.Windows.Forms.ComboBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bench = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.active = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Companyid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Productid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mainprodid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HSNCOde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GSTPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dttransdate = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(74, 16)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 10
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtgstperc)
        Me.GroupBox1.Controls.Add(Me.txthsncode)
        Me.GroupBox1.Controls.Add(Me.cmbprodid)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtbenchmark)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkynactive)
        Me.GroupBox1.Controls.Add(Me.cmbitemid)
        Me.GroupBox1.Controls.Add(Me.cmbcompid)
        Me.GroupBox1.Controls.Add(Me.cmbgroupid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(292, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(716, 272)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Product Entry"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(604, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 15)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "GST Perc"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(493, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "HSN CODE"
        '
        'txtgstperc
        '
        Me.txtgstperc.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtgstperc.Location = New System.Drawing.Point(593, 41)
        Me.txtgstperc.Name = "txtgstperc"
        Me.txtgstperc.Size = New System.Drawing.Size(100, 21)
        Me.txtgstperc.TabIndex = 2
        '
        'txthsncode
        '
        Me.txthsncode.BackColor = System.Drawing.Color.NavajoWhite
        Me.txthsncode.Location = New System.Drawing.Point(484, 40)
        Me.txthsncode.Name = "txthsncode"
        Me.txthsncode.Size = New System.Drawing.Size(100, 21)
        Me.txthsncode.TabIndex = 1
        '
        'cmbprodid
        '
        Me.cmbprodid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbprodid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbprodid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbprodid.FormattingEnabled = True
        Me.cmbprodid.Location = New System.Drawing.Point(212, 122)
        Me.cmbprodid.Name = "cmbprodid"
        Me.cmbprodid.Size = New System.Drawing.Size(256, 23)
        Me.cmbprodid.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(113, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "BenchMark"
        '
        'txtbenchmark
        '
        Me.txtbenchmark.Location = New System.Drawing.Point(212, 199)
        Me.txtbenchmark.Name = "txtbenchmark"
        Me.txtbenchmark.Size = New System.Drawing.Size(100, 21)
        Me.txtbenchmark.TabIndex = 6
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(593, 167)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 10
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(593, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(593, 90)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(128, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "YN Active"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(118, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Item Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(106, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Product Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Company Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(107, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Group Name"
        '
        'chkynactive
        '
        Me.chkynactive.AutoSize = True
        Me.chkynactive.Location = New System.Drawing.Point(212, 232)
        Me.chkynactive.Name = "chkynactive"
        Me.chkynactive.Size = New System.Drawing.Size(15, 14)
        Me.chkynactive.TabIndex = 7
        Me.chkynactive.UseVisualStyleBackColor = True
        '
        'cmbitemid
        '
        Me.cmbitemid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbitemid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbitemid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbitemid.FormattingEnabled = True
        Me.cmbitemid.Location = New System.Drawing.Point(212, 161)
        Me.cmbitemid.Name = "cmbitemid"
        Me.cmbitemid.Size = New System.Drawing.Size(256, 23)
        Me.cmbitemid.TabIndex = 5
        '
        'cmbcompid
        '
        Me.cmbcompid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbcompid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcompid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbcompid.FormattingEnabled = True
        Me.cmbcompid.Location = New System.Drawing.Point(212, 79)
        Me.cmbcompid.Name = "cmbcompid"
        Me.cmbcompid.Size = New System.Drawing.Size(256, 23)
        Me.cmbcompid.TabIndex = 3
        '
        'cmbgroupid
        '
        Me.cmbgroupid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgroupid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgroupid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgroupid.FormattingEnabled = True
        Me.cmbgroupid.Location = New System.Drawing.Point(212, 39)
        Me.cmbgroupid.Name = "cmbgroupid"
        Me.cmbgroupid.Size = New System.Drawing.Size(256, 23)
        Me.cmbgroupid.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnsearch)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbfullproduct)
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(83, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1358, 333)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Product Lisitng "
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(731, 24)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 23)
        Me.btnsearch.TabIndex = 14
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 15)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Product Name"
        '
        'cmbfullproduct
        '
        Me.cmbfullproduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbfullproduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfullproduct.FormattingEnabled = True
        Me.cmbfullproduct.Location = New System.Drawing.Point(126, 25)
        Me.cmbfullproduct.Name = "cmbfullproduct"
        Me.cmbfullproduct.Size = New System.Drawing.Size(573, 23)
        Me.cmbfullproduct.TabIndex = 6
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.Group, Me.Category, Me.Model, Me.Item, Me.Bench, Me.active, Me.groupid, Me.Companyid, Me.Productid, Me.itemid, Me.mainprodid, Me.HSNCOde, Me.GSTPerc, Me.Action})
        Me.DataGridView.Location = New System.Drawing.Point(12, 57)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1301, 270)
        Me.DataGridView.TabIndex = 0
        '
        'SLno
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SLno.DefaultCellStyle = DataGridViewCellStyle1
        Me.SLno.HeaderText = "SL No."
        Me.SLno.Name = "SLno"
        Me.SLno.ReadOnly = True
        Me.SLno.Width = 60
        '
        'Group
        '
        Me.Group.HeaderText = "Group "
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        Me.Group.Width = 200
        '
        'Category
        '
        Me.Category.HeaderText = "Company"
        Me.Category.Name = "Category"
        Me.Category.ReadOnly = True
        Me.Category.Width = 200
        '
        'Model
        '
        Me.Model.HeaderText = "Product"
        Me.Model.Name = "Model"
        Me.Model.ReadOnly = True
        Me.Model.Width = 200
        '
        'Item
        '
        Me.Item.HeaderText = "Item"
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        Me.Item.Width = 200
        '
        'Bench
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bench.DefaultCellStyle = DataGridViewCellStyle2
        Me.Bench.HeaderText = "Bench Mark"
        Me.Bench.Name = "Bench"
        Me.Bench.ReadOnly = True
        Me.Bench.Width = 80
        '
        'active
        '
        Me.active.HeaderText = "Active"
        Me.active.Name = "active"
        Me.active.Width = 60
        '
        'groupid
        '
        Me.groupid.HeaderText = "groupid"
        Me.groupid.Name = "groupid"
        Me.groupid.Visible = False
        '
        'Companyid
        '
        Me.Companyid.HeaderText = "Companyid"
        Me.Companyid.Name = "Companyid"
        Me.Companyid.Visible = False
        '
        'Productid
        '
        Me.Productid.HeaderText = "Productid"
        Me.Productid.Name = "Productid"
        Me.Productid.Visible = False
        '
        'itemid
        '
        Me.itemid.HeaderText = "itemid"
        Me.itemid.Name = "itemid"
        Me.itemid.Visible = False
        '
        'mainprodid
        '
        Me.mainprodid.HeaderText = "mainprodid"
        Me.mainprodid.Name = "mainprodid"
        Me.mainprodid.Visible = False
        '
        'HSNCOde
        '
        Me.HSNCOde.HeaderText = "HSN CODE"
        Me.HSNCOde.Name = "HSNCOde"
        Me.HSNCOde.ReadOnly = True
        '
        'GSTPerc
        '
        Me.GSTPerc.HeaderText = "GST Perc"
        Me.GSTPerc.Name = "GSTPerc"
        Me.GSTPerc.ReadOnly = True
        '
        'Action
        '
        Me.Action.HeaderText = ""
        Me.Action.Image = CType(resources.GetObject("Action.Image"), System.Drawing.Image)
        Me.Action.Name = "Action"
        Me.Action.Width = 50
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Entry Date"
        '
        'dttransdate
        '
        Me.dttransdate.CustomFormat = "dd/MM/yyyy"
        Me.dttransdate.Enabled = False
        Me.dttransdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dttransdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttransdate.Location = New System.Drawing.Point(104, 42)
        Me.dttransdate.Name = "dttransdate"
        Me.dttransdate.Size = New System.Drawing.Size(111, 21)
        Me.dttransdate.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(1025, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(163, 15)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Product Creation Screen"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1059, 70)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1036, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Mandatory Field"
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(74, 82)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 41
        Me.txtofficeid.Visible = False
        '
        'ProductMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1542, 710)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dttransdate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ProductMaster"
        Me.Text = "ProductMaster"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbprodid As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtbenchmark As System.Windows.Forms.TextBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkynactive As System.Windows.Forms.CheckBox
    Friend WithEvents cmbitemid As System.Windows.Forms.ComboBox
    Friend WithEvents cmbcompid As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgroupid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbfullproduct As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dttransdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtgstperc As System.Windows.Forms.TextBox
    Friend WithEvents txthsncode As System.Windows.Forms.TextBox
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Model As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bench As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents active As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Companyid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Productid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mainprodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HSNCOde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTPerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
End Class
