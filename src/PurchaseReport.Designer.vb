<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseReport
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
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbtnsummary = New System.Windows.Forms.RadioButton()
        Me.rdbtndetail = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdbtnall = New System.Windows.Forms.RadioButton()
        Me.rdbtnparticular = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtfromdate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dttodate = New System.Windows.Forms.DateTimePicker()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SummaryGroupbox = New System.Windows.Forms.GroupBox()
        Me.SummaryGrid = New System.Windows.Forms.DataGridView()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txttotamt = New System.Windows.Forms.TextBox()
        Me.DetailGroupBox = New System.Windows.Forms.GroupBox()
        Me.Detailgrid = New System.Windows.Forms.DataGridView()
        Me.Office1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartyName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemSl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Product = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GSTAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtunittotal = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SummaryGroupbox.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailGroupBox.SuspendLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(34, 12)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.Visible = False
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(34, 41)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtfromdate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.dttodate)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(100, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(960, 110)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Purchase Reports"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbtnsummary)
        Me.GroupBox3.Controls.Add(Me.rdbtndetail)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox3.TabStop = False
        '
        'rdbtnsummary
        '
        Me.rdbtnsummary.AutoSize = True
        Me.rdbtnsummary.Location = New System.Drawing.Point(15, 18)
        Me.rdbtnsummary.Name = "rdbtnsummary"
        Me.rdbtnsummary.TabIndex = 0
        Me.rdbtnsummary.Text = "Summary"
        Me.rdbtnsummary.UseVisualStyleBackColor = True
        '
        'rdbtndetail
        '
        Me.rdbtndetail.AutoSize = True
        Me.rdbtndetail.Location = New System.Drawing.Point(15, 43)
        Me.rdbtndetail.Name = "rdbtndetail"
        Me.rdbtndetail.TabIndex = 1
        Me.rdbtndetail.Text = "Detail"
        Me.rdbtndetail.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdbtnall)
        Me.GroupBox4.Controls.Add(Me.rdbtnparticular)
        Me.GroupBox4.Location = New System.Drawing.Point(145, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 70)
        Me.GroupBox4.TabStop = False
        '
        'rdbtnall
        '
        Me.rdbtnall.AutoSize = True
        Me.rdbtnall.Location = New System.Drawing.Point(15, 18)
        Me.rdbtnall.Name = "rdbtnall"
        Me.rdbtnall.TabIndex = 2
        Me.rdbtnall.Text = "All"
        Me.rdbtnall.UseVisualStyleBackColor = True
        '
        'rdbtnparticular
        '
        Me.rdbtnparticular.AutoSize = True
        Me.rdbtnparticular.Location = New System.Drawing.Point(15, 43)
        Me.rdbtnparticular.Name = "rdbtnparticular"
        Me.rdbtnparticular.TabIndex = 3
        Me.rdbtnparticular.Text = "Particular"
        Me.rdbtnparticular.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(285, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Party Name"
        Me.Label1.Visible = False
        '
        'cmbpartyid
        '
        Me.cmbpartyid.Location = New System.Drawing.Point(285, 45)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(300, 23)
        Me.cmbpartyid.TabIndex = 4
        Me.cmbpartyid.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(620, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "From Date"
        '
        'dtfromdate
        '
        Me.dtfromdate.CustomFormat = "dd/MM/yyyy"
        Me.dtfromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfromdate.Location = New System.Drawing.Point(704, 22)
        Me.dtfromdate.Name = "dtfromdate"
        Me.dtfromdate.Size = New System.Drawing.Size(121, 21)
        Me.dtfromdate.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(620, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "To Date"
        '
        'dttodate
        '
        Me.dttodate.CustomFormat = "dd/MM/yyyy"
        Me.dttodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodate.Location = New System.Drawing.Point(704, 52)
        Me.dttodate.Name = "dttodate"
        Me.dttodate.Size = New System.Drawing.Size(121, 21)
        Me.dttodate.TabIndex = 6
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(620, 80)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 7
        Me.btnshow.Text = "Show"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(701, 80)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 8
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(782, 80)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 9
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'SummaryGroupbox
        '
        Me.SummaryGroupbox.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroupbox.Controls.Add(Me.Label3)
        Me.SummaryGroupbox.Controls.Add(Me.txttotamt)
        Me.SummaryGroupbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroupbox.Location = New System.Drawing.Point(20, 130)
        Me.SummaryGroupbox.Name = "SummaryGroupbox"
        Me.SummaryGroupbox.Size = New System.Drawing.Size(1080, 440)
        Me.SummaryGroupbox.TabStop = False
        Me.SummaryGroupbox.Text = "Results"
        Me.SummaryGroupbox.Visible = False
        '
        'SummaryGrid
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.BillNo, Me.BillDate, Me.InvNo, Me.InvDate, Me.PartyName, Me.Amount})
        Me.SummaryGrid.Location = New System.Drawing.Point(10, 20)
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.ReadOnly = True
        Me.SummaryGrid.RowHeadersVisible = False
        Me.SummaryGrid.Size = New System.Drawing.Size(1060, 370)
        '
        'SLno
        '
        Me.SLno.HeaderText = "SL NO"
        Me.SLno.Name = "SLno"
        Me.SLno.Width = 50
        '
        'BillNo
        '
        Me.BillNo.HeaderText = "Bill No"
        Me.BillNo.Name = "BillNo"
        Me.BillNo.Width = 120
        '
        'BillDate
        '
        Me.BillDate.HeaderText = "Bill Date"
        Me.BillDate.Name = "BillDate"
        Me.BillDate.Width = 90
        '
        'InvNo
        '
        Me.InvNo.HeaderText = "Invoice No"
        Me.InvNo.Name = "InvNo"
        Me.InvNo.Width = 120
        '
        'InvDate
        '
        Me.InvDate.HeaderText = "Invoice Date"
        Me.InvDate.Name = "InvDate"
        Me.InvDate.Width = 90
        '
        'PartyName
        '
        Me.PartyName.HeaderText = "Party Name"
        Me.PartyName.Name = "PartyName"
        Me.PartyName.Width = 250
        '
        'Amount
        '
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.Width = 110
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(400, 403)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Total"
        '
        'txttotamt
        '
        Me.txttotamt.Location = New System.Drawing.Point(480, 400)
        Me.txttotamt.Name = "txttotamt"
        Me.txttotamt.ReadOnly = True
        Me.txttotamt.Size = New System.Drawing.Size(105, 21)
        Me.txttotamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailGroupBox
        '
        Me.DetailGroupBox.Controls.Add(Me.Detailgrid)
        Me.DetailGroupBox.Controls.Add(Me.Label4)
        Me.DetailGroupBox.Controls.Add(Me.txtunittotal)
        Me.DetailGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailGroupBox.Location = New System.Drawing.Point(20, 130)
        Me.DetailGroupBox.Name = "DetailGroupBox"
        Me.DetailGroupBox.Size = New System.Drawing.Size(1080, 440)
        Me.DetailGroupBox.TabStop = False
        Me.DetailGroupBox.Text = "Results"
        Me.DetailGroupBox.Visible = False
        '
        'Detailgrid
        '
        Me.Detailgrid.AllowUserToAddRows = False
        Me.Detailgrid.AllowUserToDeleteRows = False
        Me.Detailgrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.Detailgrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Office1, Me.PartyName1, Me.BillNo1, Me.InvDate1, Me.ItemSl, Me.Product, Me.Qty, Me.UnitPrice, Me.GSTAmt, Me.TotalCost})
        Me.Detailgrid.Location = New System.Drawing.Point(10, 20)
        Me.Detailgrid.Name = "Detailgrid"
        Me.Detailgrid.ReadOnly = True
        Me.Detailgrid.RowHeadersVisible = False
        Me.Detailgrid.Size = New System.Drawing.Size(1060, 370)
        '
        'Office1
        '
        Me.Office1.HeaderText = "Office"
        Me.Office1.Name = "Office1"
        '
        'PartyName1
        '
        Me.PartyName1.HeaderText = "Party Name"
        Me.PartyName1.Name = "PartyName1"
        Me.PartyName1.Width = 180
        '
        'BillNo1
        '
        Me.BillNo1.HeaderText = "Bill No"
        Me.BillNo1.Name = "BillNo1"
        '
        'InvDate1
        '
        Me.InvDate1.HeaderText = "Invoice Date"
        Me.InvDate1.Name = "InvDate1"
        Me.InvDate1.Width = 90
        '
        'ItemSl
        '
        Me.ItemSl.HeaderText = "SL"
        Me.ItemSl.Name = "ItemSl"
        Me.ItemSl.Width = 40
        '
        'Product
        '
        Me.Product.HeaderText = "Product Name"
        Me.Product.Name = "Product"
        Me.Product.Width = 220
        '
        'Qty
        '
        Me.Qty.HeaderText = "Quantity"
        Me.Qty.Name = "Qty"
        Me.Qty.Width = 70
        '
        'UnitPrice
        '
        Me.UnitPrice.HeaderText = "Unit Price"
        Me.UnitPrice.Name = "UnitPrice"
        Me.UnitPrice.Width = 80
        '
        'GSTAmt
        '
        Me.GSTAmt.HeaderText = "GST Amount"
        Me.GSTAmt.Name = "GSTAmt"
        Me.GSTAmt.Width = 80
        '
        'TotalCost
        '
        Me.TotalCost.HeaderText = "Total"
        Me.TotalCost.Name = "TotalCost"
        Me.TotalCost.Width = 90
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(400, 403)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Total"
        '
        'txtunittotal
        '
        Me.txtunittotal.Location = New System.Drawing.Point(480, 400)
        Me.txtunittotal.Name = "txtunittotal"
        Me.txtunittotal.ReadOnly = True
        Me.txtunittotal.Size = New System.Drawing.Size(105, 21)
        Me.txtunittotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PurchaseReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1120, 600)
        Me.Controls.Add(Me.DetailGroupBox)
        Me.Controls.Add(Me.SummaryGroupbox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "PurchaseReport"
        Me.Text = "PurchaseReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.SummaryGroupbox.ResumeLayout(False)
        Me.SummaryGroupbox.PerformLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailGroupBox.ResumeLayout(False)
        Me.DetailGroupBox.PerformLayout()
        CType(Me.Detailgrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnsummary As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtndetail As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnall As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnparticular As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtfromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dttodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents SummaryGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttotamt As System.Windows.Forms.TextBox
    Friend WithEvents DetailGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Detailgrid As System.Windows.Forms.DataGridView
    Friend WithEvents Office1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvDate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Product As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtunittotal As System.Windows.Forms.TextBox
End Class
