<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DailyCashBook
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtcashdate = New System.Windows.Forms.DateTimePicker()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtopeningbal = New System.Windows.Forms.TextBox()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ledger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Naration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Receipt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Payment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtrcpttotal = New System.Windows.Forms.TextBox()
        Me.txtpaytotal = New System.Windows.Forms.TextBox()
        Me.txtclosingbal = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(247, 1)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(300, 1)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtcashdate)
        Me.GroupBox1.Controls.Add(Me.btnshow)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btnprint)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtopeningbal)
        Me.GroupBox1.Controls.Add(Me.DataGridView)
        Me.GroupBox1.Controls.Add(Me.txtrcpttotal)
        Me.GroupBox1.Controls.Add(Me.txtpaytotal)
        Me.GroupBox1.Controls.Add(Me.txtclosingbal)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(860, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cash Book of the Day"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Date :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(440, 473)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Total / Closing Balance :"
        '
        'dtcashdate
        '
        Me.dtcashdate.CustomFormat = "dd/MM/yyyy"
        Me.dtcashdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtcashdate.Location = New System.Drawing.Point(62, 18)
        Me.dtcashdate.Name = "dtcashdate"
        Me.dtcashdate.Size = New System.Drawing.Size(114, 20)
        Me.dtcashdate.TabIndex = 0
        '
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(350, 16)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 2
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(425, 16)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 3
        Me.btncancel.Text = "CANCEL"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(575, 16)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(500, 16)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(75, 23)
        Me.btnprint.TabIndex = 5
        Me.btnprint.Text = "PRINT"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(660, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Opening :"
        '
        'txtopeningbal
        '
        Me.txtopeningbal.Location = New System.Drawing.Point(730, 18)
        Me.txtopeningbal.Name = "txtopeningbal"
        Me.txtopeningbal.ReadOnly = True
        Me.txtopeningbal.Size = New System.Drawing.Size(110, 20)
        Me.txtopeningbal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dlgPreview
        '
        Me.dlgPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPreview.Document = Me.Pdcreport
        Me.dlgPreview.Name = "dlgPreview"
        Me.dlgPreview.Visible = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.VoucherNo, Me.Ledger, Me.Naration, Me.Receipt, Me.Payment})
        Me.DataGridView.Location = New System.Drawing.Point(6, 50)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(845, 410)
        Me.DataGridView.TabIndex = 5
        '
        'SLNo
        '
        Me.SLNo.HeaderText = "SL No."
        Me.SLNo.Name = "SLNo"
        Me.SLNo.ReadOnly = True
        Me.SLNo.Width = 50
        '
        'VoucherNo
        '
        Me.VoucherNo.HeaderText = "Voucher No."
        Me.VoucherNo.Name = "VoucherNo"
        Me.VoucherNo.ReadOnly = True
        Me.VoucherNo.Width = 130
        '
        'Ledger
        '
        Me.Ledger.HeaderText = "Ledger"
        Me.Ledger.Name = "Ledger"
        Me.Ledger.ReadOnly = True
        Me.Ledger.Width = 170
        '
        'Naration
        '
        Me.Naration.HeaderText = "Narration"
        Me.Naration.Name = "Naration"
        Me.Naration.ReadOnly = True
        Me.Naration.Width = 260
        '
        'Receipt
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Receipt.DefaultCellStyle = DataGridViewCellStyle1
        Me.Receipt.HeaderText = "Receipt"
        Me.Receipt.Name = "Receipt"
        Me.Receipt.ReadOnly = True
        Me.Receipt.Width = 110
        '
        'Payment
        '
        Me.Payment.DefaultCellStyle = DataGridViewCellStyle1
        Me.Payment.HeaderText = "Payment"
        Me.Payment.Name = "Payment"
        Me.Payment.ReadOnly = True
        Me.Payment.Width = 110
        '
        'txtrcpttotal
        '
        Me.txtrcpttotal.Location = New System.Drawing.Point(620, 470)
        Me.txtrcpttotal.Name = "txtrcpttotal"
        Me.txtrcpttotal.ReadOnly = True
        Me.txtrcpttotal.Size = New System.Drawing.Size(120, 20)
        Me.txtrcpttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpaytotal
        '
        Me.txtpaytotal.Location = New System.Drawing.Point(730, 470)
        Me.txtpaytotal.Name = "txtpaytotal"
        Me.txtpaytotal.ReadOnly = True
        Me.txtpaytotal.Size = New System.Drawing.Size(120, 20)
        Me.txtpaytotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtclosingbal
        '
        Me.txtclosingbal.Location = New System.Drawing.Point(620, 496)
        Me.txtclosingbal.Name = "txtclosingbal"
        Me.txtclosingbal.ReadOnly = True
        Me.txtclosingbal.Size = New System.Drawing.Size(120, 20)
        Me.txtclosingbal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(680, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Daily Cash Book"
        Me.Label21.UseMnemonic = False
        '
        'DailyCashBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(890, 560)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "DailyCashBook"
        Me.Text = "DailyCashBook"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtcashdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ledger As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Naration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Receipt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Payment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtrcpttotal As System.Windows.Forms.TextBox
    Friend WithEvents txtpaytotal As System.Windows.Forms.TextBox
    Friend WithEvents txtclosingbal As System.Windows.Forms.TextBox
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtopeningbal As System.Windows.Forms.TextBox
    Friend WithEvents Pdcreport As System.Drawing.Printing.PrintDocument
    Friend WithEvents dlgPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
