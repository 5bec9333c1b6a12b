<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CancelledReport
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
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dttodate = New System.Windows.Forms.DateTimePicker()
        Me.dtfromdate = New System.Windows.Forms.DateTimePicker()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.rdbtnchallan = New System.Windows.Forms.RadioButton()
        Me.rdbtnsale = New System.Windows.Forms.RadioButton()
        Me.rdbtnall = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChallnNumb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChallanDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VouchAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CancelDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CanBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotbillamt = New System.Windows.Forms.TextBox()
        Me.txttotpdamt = New System.Windows.Forms.TextBox()
        Me.txtbalamt = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(247, 1)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 43
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(369, 1)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 42
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txttotbillamt)
        Me.GroupBox1.Controls.Add(Me.txttotpdamt)
        Me.GroupBox1.Controls.Add(Me.txtbalamt)
        Me.GroupBox1.Controls.Add(Me.DataGridView)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dttodate)
        Me.GroupBox1.Controls.Add(Me.dtfromdate)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.rdbtnchallan)
        Me.GroupBox1.Controls.Add(Me.rdbtnsale)
        Me.GroupBox1.Controls.Add(Me.rdbtnall)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1303, 537)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection for Cancelled Records"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.Office, Me.ChallnNumb, Me.ChallanDate, Me.VouchAmt, Me.PaidAmt, Me.BalAmt, Me.CancelDate, Me.Remarks, Me.CanBy})
        Me.DataGridView.Location = New System.Drawing.Point(6, 45)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1267, 455)
        Me.DataGridView.TabIndex = 76
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(630, 16)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 75
        Me.btncancel.Text = "CANCEL"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(557, 16)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 74
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(398, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "To :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(222, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "From :"
        '
        'dttodate
        '
        Me.dttodate.CustomFormat = "dd/MM/yyyy"
        Me.dttodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodate.Location = New System.Drawing.Point(432, 18)
        Me.dttodate.Name = "dttodate"
        Me.dttodate.Size = New System.Drawing.Size(114, 20)
        Me.dttodate.TabIndex = 71
        '
        'dtfromdate
        '
        Me.dtfromdate.CustomFormat = "dd/MM/yyyy"
        Me.dtfromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfromdate.Location = New System.Drawing.Point(278, 18)
        Me.dtfromdate.Name = "dtfromdate"
        Me.dtfromdate.Size = New System.Drawing.Size(114, 20)
        Me.dtfromdate.TabIndex = 70
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(704, 16)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 69
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'rdbtnchallan
        '
        Me.rdbtnchallan.AutoSize = True
        Me.rdbtnchallan.Location = New System.Drawing.Point(136, 19)
        Me.rdbtnchallan.Name = "rdbtnchallan"
        Me.rdbtnchallan.Size = New System.Drawing.Size(67, 17)
        Me.rdbtnchallan.TabIndex = 2
        Me.rdbtnchallan.TabStop = True
        Me.rdbtnchallan.Text = "Challan"
        Me.rdbtnchallan.UseVisualStyleBackColor = True
        '
        'rdbtnsale
        '
        Me.rdbtnsale.AutoSize = True
        Me.rdbtnsale.Location = New System.Drawing.Point(80, 19)
        Me.rdbtnsale.Name = "rdbtnsale"
        Me.rdbtnsale.Size = New System.Drawing.Size(50, 17)
        Me.rdbtnsale.TabIndex = 1
        Me.rdbtnsale.TabStop = True
        Me.rdbtnsale.Text = "Sale"
        Me.rdbtnsale.UseVisualStyleBackColor = True
        '
        'rdbtnall
        '
        Me.rdbtnall.AutoSize = True
        Me.rdbtnall.Location = New System.Drawing.Point(35, 19)
        Me.rdbtnall.Name = "rdbtnall"
        Me.rdbtnall.Size = New System.Drawing.Size(39, 17)
        Me.rdbtnall.TabIndex = 0
        Me.rdbtnall.TabStop = True
        Me.rdbtnall.Text = "All"
        Me.rdbtnall.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(920, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(175, 15)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Cancelled Records Report"
        '
        'SLNo
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SLNo.DefaultCellStyle = DataGridViewCellStyle31
        Me.SLNo.HeaderText = "SL No."
        Me.SLNo.Name = "SLNo"
        Me.SLNo.ReadOnly = True
        Me.SLNo.Width = 40
        '
        'Office
        '
        Me.Office.HeaderText = "Office"
        Me.Office.Name = "Office"
        Me.Office.ReadOnly = True
        Me.Office.Width = 120
        '
        'ChallnNumb
        '
        Me.ChallnNumb.HeaderText = "Voucher Number"
        Me.ChallnNumb.Name = "ChallnNumb"
        Me.ChallnNumb.ReadOnly = True
        Me.ChallnNumb.Width = 250
        '
        'ChallanDate
        '
        Me.ChallanDate.HeaderText = "Voucher Date"
        Me.ChallanDate.Name = "ChallanDate"
        Me.ChallanDate.ReadOnly = True
        Me.ChallanDate.Width = 80
        '
        'VouchAmt
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VouchAmt.DefaultCellStyle = DataGridViewCellStyle32
        Me.VouchAmt.HeaderText = "Voucher Amount"
        Me.VouchAmt.Name = "VouchAmt"
        Me.VouchAmt.ReadOnly = True
        '
        'PaidAmt
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PaidAmt.DefaultCellStyle = DataGridViewCellStyle33
        Me.PaidAmt.HeaderText = "Paid Amount"
        Me.PaidAmt.Name = "PaidAmt"
        Me.PaidAmt.ReadOnly = True
        '
        'BalAmt
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BalAmt.DefaultCellStyle = DataGridViewCellStyle34
        Me.BalAmt.HeaderText = "Balance Amount"
        Me.BalAmt.Name = "BalAmt"
        Me.BalAmt.ReadOnly = True
        '
        'CancelDate
        '
        Me.CancelDate.HeaderText = "Cancellation Date"
        Me.CancelDate.Name = "CancelDate"
        Me.CancelDate.ReadOnly = True
        Me.CancelDate.Width = 80
        '
        'Remarks
        '
        Me.Remarks.HeaderText = "Cancellation Remarks"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.ReadOnly = True
        Me.Remarks.Width = 250
        '
        'CanBy
        '
        Me.CanBy.HeaderText = "Canceled By"
        Me.CanBy.Name = "CanBy"
        Me.CanBy.ReadOnly = True
        '
        'txttotbillamt
        '
        Me.txttotbillamt.Location = New System.Drawing.Point(517, 506)
        Me.txttotbillamt.Name = "txttotbillamt"
        Me.txttotbillamt.ReadOnly = True
        Me.txttotbillamt.Size = New System.Drawing.Size(94, 20)
        Me.txttotbillamt.TabIndex = 79
        Me.txttotbillamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttotpdamt
        '
        Me.txttotpdamt.Location = New System.Drawing.Point(617, 506)
        Me.txttotpdamt.Name = "txttotpdamt"
        Me.txttotpdamt.ReadOnly = True
        Me.txttotpdamt.Size = New System.Drawing.Size(109, 20)
        Me.txttotpdamt.TabIndex = 78
        Me.txttotpdamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtbalamt
        '
        Me.txtbalamt.Location = New System.Drawing.Point(732, 506)
        Me.txtbalamt.Name = "txtbalamt"
        Me.txtbalamt.ReadOnly = True
        Me.txtbalamt.Size = New System.Drawing.Size(109, 20)
        Me.txtbalamt.TabIndex = 77
        Me.txtbalamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CancelledReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1340, 572)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "CancelledReport"
        Me.Text = "CancelledReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnchallan As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnsale As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnall As System.Windows.Forms.RadioButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dttodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtfromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChallnNumb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChallanDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VouchAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CancelDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CanBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txttotbillamt As System.Windows.Forms.TextBox
    Friend WithEvents txttotpdamt As System.Windows.Forms.TextBox
    Friend WithEvents txtbalamt As System.Windows.Forms.TextBox
End Class
