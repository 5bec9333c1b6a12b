<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseLedger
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Office = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaidAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsumbill = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtsumdisc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtsumpaid = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtsumdue = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Text = "Purchase Ledgers"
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtsumbill)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtsumdisc)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtsumpaid)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtsumdue)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(20, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1080, 440)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Results"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.Office, Me.PartyName, Me.InvNo, Me.InvDate, Me.PaymentDate, Me.BillAmt, Me.DiscAmt, Me.PaidAmt, Me.BalAmt})
        Me.DataGridView.Location = New System.Drawing.Point(10, 20)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1060, 370)
        '
        'SLno
        '
        Me.SLno.HeaderText = "SL NO"
        Me.SLno.Name = "SLno"
        Me.SLno.Width = 50
        '
        'Office
        '
        Me.Office.HeaderText = "Office"
        Me.Office.Name = "Office"
        '
        'PartyName
        '
        Me.PartyName.HeaderText = "Party Name"
        Me.PartyName.Name = "PartyName"
        Me.PartyName.Width = 200
        '
        'InvNo
        '
        Me.InvNo.HeaderText = "Invoice No"
        Me.InvNo.Name = "InvNo"
        Me.InvNo.Width = 110
        '
        'InvDate
        '
        Me.InvDate.HeaderText = "Invoice Date"
        Me.InvDate.Name = "InvDate"
        Me.InvDate.Width = 90
        '
        'PaymentDate
        '
        Me.PaymentDate.HeaderText = "Payment Date"
        Me.PaymentDate.Name = "PaymentDate"
        Me.PaymentDate.Width = 90
        '
        'BillAmt
        '
        Me.BillAmt.HeaderText = "Bill Amount"
        Me.BillAmt.Name = "BillAmt"
        Me.BillAmt.Width = 100
        '
        'DiscAmt
        '
        Me.DiscAmt.HeaderText = "Discount"
        Me.DiscAmt.Name = "DiscAmt"
        Me.DiscAmt.Width = 90
        '
        'PaidAmt
        '
        Me.PaidAmt.HeaderText = "Paid"
        Me.PaidAmt.Name = "PaidAmt"
        Me.PaidAmt.Width = 90
        '
        'BalAmt
        '
        Me.BalAmt.HeaderText = "Balance"
        Me.BalAmt.Name = "BalAmt"
        Me.BalAmt.Width = 90
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 403)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Bill"
        '
        'txtsumbill
        '
        Me.txtsumbill.Location = New System.Drawing.Point(280, 400)
        Me.txtsumbill.Name = "txtsumbill"
        Me.txtsumbill.ReadOnly = True
        Me.txtsumbill.Size = New System.Drawing.Size(105, 21)
        Me.txtsumbill.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(400, 403)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Discount"
        '
        'txtsumdisc
        '
        Me.txtsumdisc.Location = New System.Drawing.Point(480, 400)
        Me.txtsumdisc.Name = "txtsumdisc"
        Me.txtsumdisc.ReadOnly = True
        Me.txtsumdisc.Size = New System.Drawing.Size(105, 21)
        Me.txtsumdisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(600, 403)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Paid"
        '
        'txtsumpaid
        '
        Me.txtsumpaid.Location = New System.Drawing.Point(680, 400)
        Me.txtsumpaid.Name = "txtsumpaid"
        Me.txtsumpaid.ReadOnly = True
        Me.txtsumpaid.Size = New System.Drawing.Size(105, 21)
        Me.txtsumpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(800, 403)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Balance"
        '
        'txtsumdue
        '
        Me.txtsumdue.Location = New System.Drawing.Point(880, 400)
        Me.txtsumdue.Name = "txtsumdue"
        Me.txtsumdue.ReadOnly = True
        Me.txtsumdue.Size = New System.Drawing.Size(105, 21)
        Me.txtsumdue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PurchaseLedger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1120, 600)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "PurchaseLedger"
        Me.Text = "PurchaseLedger"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Office As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsumbill As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtsumdisc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtsumpaid As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtsumdue As System.Windows.Forms.TextBox
End Class
