<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GodownTransfer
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbtrnsgodownid = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbgodownid = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtsaledate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcashmemno = New System.Windows.Forms.TextBox()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Product = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresentStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selection = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TransferQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Companyid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrgGodownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransferedGodownid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prodcompid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Productid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.proditemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(12, 36)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 44
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(12, 12)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 43
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbtrnsgodownid)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.cmbgodownid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(97, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1011, 55)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection of Godown"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(894, 21)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 40
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(813, 21)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 39
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(691, 21)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(116, 23)
        Me.btnshow.TabIndex = 38
        Me.btnshow.Text = "Show Products"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(374, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "To Godown Name"
        '
        'cmbtrnsgodownid
        '
        Me.cmbtrnsgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbtrnsgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbtrnsgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbtrnsgodownid.FormattingEnabled = True
        Me.cmbtrnsgodownid.Location = New System.Drawing.Point(489, 23)
        Me.cmbtrnsgodownid.Name = "cmbtrnsgodownid"
        Me.cmbtrnsgodownid.Size = New System.Drawing.Size(191, 21)
        Me.cmbtrnsgodownid.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(31, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "From Godown Name"
        '
        'cmbgodownid
        '
        Me.cmbgodownid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbgodownid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgodownid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbgodownid.FormattingEnabled = True
        Me.cmbgodownid.Location = New System.Drawing.Point(157, 22)
        Me.cmbgodownid.Name = "cmbgodownid"
        Me.cmbgodownid.Size = New System.Drawing.Size(191, 21)
        Me.cmbgodownid.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1101, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(1124, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 47
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label27.Location = New System.Drawing.Point(830, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(237, 15)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "Godown to Godown Transfer Screen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnsubmit)
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(97, 135)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1011, 375)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Product Listing"
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(920, 152)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 41
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.Product, Me.PresentStock, Me.Selection, Me.TransferQty, Me.Companyid, Me.OrgGodownid, Me.TransferedGodownid, Me.Groupid, Me.Prodcompid, Me.Productid, Me.proditemid})
        Me.DataGridView.Location = New System.Drawing.Point(17, 19)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(888, 299)
        Me.DataGridView.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.dtsaledate)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtcashmemno)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(97, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(610, 44)
        Me.GroupBox4.TabIndex = 50
        Me.GroupBox4.TabStop = False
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 15)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Transfer Memo No."
        '
        'txtcashmemno
        '
        Me.txtcashmemno.Enabled = False
        Me.txtcashmemno.Location = New System.Drawing.Point(145, 13)
        Me.txtcashmemno.Name = "txtcashmemno"
        Me.txtcashmemno.Size = New System.Drawing.Size(276, 21)
        Me.txtcashmemno.TabIndex = 35
        '
        'SLno
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SLno.DefaultCellStyle = DataGridViewCellStyle1
        Me.SLno.HeaderText = "SL No"
        Me.SLno.Name = "SLno"
        Me.SLno.ReadOnly = True
        Me.SLno.Width = 60
        '
        'Product
        '
        Me.Product.HeaderText = "Product Description"
        Me.Product.Name = "Product"
        Me.Product.ReadOnly = True
        Me.Product.Width = 500
        '
        'PresentStock
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PresentStock.DefaultCellStyle = DataGridViewCellStyle2
        Me.PresentStock.HeaderText = "Present Stock"
        Me.PresentStock.Name = "PresentStock"
        Me.PresentStock.ReadOnly = True
        '
        'Selection
        '
        Me.Selection.HeaderText = "Select"
        Me.Selection.Name = "Selection"
        '
        'TransferQty
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TransferQty.DefaultCellStyle = DataGridViewCellStyle3
        Me.TransferQty.HeaderText = "Transfer Quantity"
        Me.TransferQty.Name = "TransferQty"
        Me.TransferQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TransferQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'Companyid
        '
        Me.Companyid.HeaderText = "Officeid"
        Me.Companyid.Name = "Companyid"
        Me.Companyid.Visible = False
        '
        'OrgGodownid
        '
        Me.OrgGodownid.HeaderText = "OrgGodownid"
        Me.OrgGodownid.Name = "OrgGodownid"
        Me.OrgGodownid.Visible = False
        '
        'TransferedGodownid
        '
        Me.TransferedGodownid.HeaderText = "TransferedGodownid"
        Me.TransferedGodownid.Name = "TransferedGodownid"
        Me.TransferedGodownid.Visible = False
        '
        'Groupid
        '
        Me.Groupid.HeaderText = "groupid"
        Me.Groupid.Name = "Groupid"
        Me.Groupid.Visible = False
        '
        'Prodcompid
        '
        Me.Prodcompid.HeaderText = "prodcomid"
        Me.Prodcompid.Name = "Prodcompid"
        Me.Prodcompid.Visible = False
        '
        'Productid
        '
        Me.Productid.HeaderText = "productid"
        Me.Productid.Name = "Productid"
        Me.Productid.Visible = False
        '
        'proditemid
        '
        Me.proditemid.HeaderText = "proditemid"
        Me.proditemid.Name = "proditemid"
        Me.proditemid.Visible = False
        '
        'GodownTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1251, 533)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "GodownTransfer"
        Me.Text = "GodownTransfer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbgodownid As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbtrnsgodownid As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtsaledate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtcashmemno As System.Windows.Forms.TextBox
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Product As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresentStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selection As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TransferQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Companyid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrgGodownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransferedGodownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodcompid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Productid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents proditemid As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
