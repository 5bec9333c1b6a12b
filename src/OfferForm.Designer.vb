<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OfferForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbfullproduct = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmboffertype = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtcriteriaqty = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtqty = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkdiscount = New System.Windows.Forms.CheckBox()
        Me.txtdiscperc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkactive = New System.Windows.Forms.CheckBox()
        Me.txtofferid = New System.Windows.Forms.TextBox()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.dttransdate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CriteriaQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YNDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YNActive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferSettingsID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainProductID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeofOfferID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Location = New System.Drawing.Point(1160, 12)
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.Visible = False
        '
        'txtofficeid
        '
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Location = New System.Drawing.Point(1160, 40)
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.Visible = False
        '
        'Label21
        '
        Me.Label21.Name = "Label21"
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(905, 17)
        Me.Label21.Text = "Offer Setting Screen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbfullproduct)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmboffertype)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtcriteriaqty)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtqty)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkdiscount)
        Me.GroupBox1.Controls.Add(Me.txtdiscperc)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkactive)
        Me.GroupBox1.Controls.Add(Me.txtofferid)
        Me.GroupBox1.Controls.Add(Me.btnadd)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(246, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(620, 230)
        Me.GroupBox1.Text = "Offer / Package Setting"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(100, 30)
        Me.Label1.Text = "Product"
        '
        'cmbfullproduct
        '
        Me.cmbfullproduct.Name = "cmbfullproduct"
        Me.cmbfullproduct.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbfullproduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfullproduct.Location = New System.Drawing.Point(209, 27)
        Me.cmbfullproduct.Size = New System.Drawing.Size(380, 23)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 57)
        Me.Label2.Text = "Offer Type"
        '
        'cmboffertype
        '
        Me.cmboffertype.Name = "cmboffertype"
        Me.cmboffertype.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmboffertype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboffertype.Location = New System.Drawing.Point(209, 54)
        Me.cmboffertype.Size = New System.Drawing.Size(223, 23)
        Me.cmboffertype.Items.AddRange(New Object() {"Free Quantity", "Discount"})
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(100, 84)
        Me.Label3.Text = "Criteria Qty"
        '
        'txtcriteriaqty
        '
        Me.txtcriteriaqty.Name = "txtcriteriaqty"
        Me.txtcriteriaqty.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtcriteriaqty.Location = New System.Drawing.Point(209, 81)
        Me.txtcriteriaqty.Size = New System.Drawing.Size(100, 21)
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(100, 111)
        Me.Label4.Text = "Free Qty"
        '
        'txtqty
        '
        Me.txtqty.Name = "txtqty"
        Me.txtqty.Location = New System.Drawing.Point(209, 108)
        Me.txtqty.Size = New System.Drawing.Size(100, 21)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 138)
        Me.Label5.Text = "Discount"
        '
        'chkdiscount
        '
        Me.chkdiscount.Name = "chkdiscount"
        Me.chkdiscount.AutoSize = True
        Me.chkdiscount.Location = New System.Drawing.Point(209, 140)
        '
        'txtdiscperc
        '
        Me.txtdiscperc.Name = "txtdiscperc"
        Me.txtdiscperc.Location = New System.Drawing.Point(240, 135)
        Me.txtdiscperc.Size = New System.Drawing.Size(69, 21)
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(100, 165)
        Me.Label6.Text = "Active"
        '
        'chkactive
        '
        Me.chkactive.Name = "chkactive"
        Me.chkactive.AutoSize = True
        Me.chkactive.Location = New System.Drawing.Point(209, 167)
        '
        'txtofferid
        '
        Me.txtofferid.Name = "txtofferid"
        Me.txtofferid.Location = New System.Drawing.Point(20, 27)
        Me.txtofferid.Size = New System.Drawing.Size(47, 21)
        Me.txtofferid.Visible = False
        '
        'btnadd
        '
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Location = New System.Drawing.Point(209, 195)
        Me.btnadd.Size = New System.Drawing.Size(75, 23)
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Location = New System.Drawing.Point(290, 195)
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Location = New System.Drawing.Point(371, 195)
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'dttransdate
        '
        Me.dttransdate.Name = "dttransdate"
        Me.dttransdate.CustomFormat = "dd/MM/yyyy"
        Me.dttransdate.Enabled = False
        Me.dttransdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttransdate.Location = New System.Drawing.Point(905, 45)
        Me.dttransdate.Size = New System.Drawing.Size(100, 20)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(46, 250)
        Me.GroupBox2.Size = New System.Drawing.Size(1114, 300)
        Me.GroupBox2.Text = "Offer Details"
        Me.GroupBox2.TabStop = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.ProdName, Me.OfferType, Me.CriteriaQty, Me.Quantity, Me.YNDiscount, Me.DiscountPerc, Me.YNActive, Me.OfferSettingsID, Me.MainProductID, Me.TypeofOfferID})
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.Location = New System.Drawing.Point(21, 20)
        Me.DataGridView.Size = New System.Drawing.Size(1045, 260)
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        '
        'SLNo
        '
        Me.SLNo.Name = "SLNo"
        Me.SLNo.HeaderText = "SL No"
        Me.SLNo.Width = 60
        '
        'ProdName
        '
        Me.ProdName.Name = "ProdName"
        Me.ProdName.HeaderText = "Product"
        Me.ProdName.Width = 350
        '
        'OfferType
        '
        Me.OfferType.Name = "OfferType"
        Me.OfferType.HeaderText = "Offer Type"
        Me.OfferType.Width = 120
        '
        'CriteriaQty
        '
        Me.CriteriaQty.Name = "CriteriaQty"
        Me.CriteriaQty.HeaderText = "Criteria Qty"
        Me.CriteriaQty.Width = 90
        '
        'Quantity
        '
        Me.Quantity.Name = "Quantity"
        Me.Quantity.HeaderText = "Free Qty"
        Me.Quantity.Width = 90
        '
        'YNDiscount
        '
        Me.YNDiscount.Name = "YNDiscount"
        Me.YNDiscount.HeaderText = "Discount"
        Me.YNDiscount.Width = 70
        '
        'DiscountPerc
        '
        Me.DiscountPerc.Name = "DiscountPerc"
        Me.DiscountPerc.HeaderText = "Discount %"
        Me.DiscountPerc.Width = 90
        '
        'YNActive
        '
        Me.YNActive.Name = "YNActive"
        Me.YNActive.HeaderText = "Active"
        Me.YNActive.Width = 70
        '
        'OfferSettingsID
        '
        Me.OfferSettingsID.Name = "OfferSettingsID"
        Me.OfferSettingsID.HeaderText = "OfferSettingsID"
        Me.OfferSettingsID.Visible = False
        '
        'MainProductID
        '
        Me.MainProductID.Name = "MainProductID"
        Me.MainProductID.HeaderText = "MainProductID"
        Me.MainProductID.Visible = False
        '
        'TypeofOfferID
        '
        Me.TypeofOfferID.Name = "TypeofOfferID"
        Me.TypeofOfferID.HeaderText = "TypeofOfferID"
        Me.TypeofOfferID.Visible = False
        '
        'OfferForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1264, 572)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dttransdate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "OfferForm"
        Me.Text = "OfferForm"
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
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbfullproduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmboffertype As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcriteriaqty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtqty As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkdiscount As System.Windows.Forms.CheckBox
    Friend WithEvents txtdiscperc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkactive As System.Windows.Forms.CheckBox
    Friend WithEvents txtofferid As System.Windows.Forms.TextBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents dttransdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProdName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CriteriaQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNDiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountPerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNActive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferSettingsID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeofOfferID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
