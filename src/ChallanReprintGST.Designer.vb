<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChallanReprintGST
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChallanReprintGST))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pctcomplogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.PrintINVGrid = New System.Windows.Forms.DataGridView()
        Me.godown = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subcategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbpartyid = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnreset = New System.Windows.Forms.Button()
        Me.btnpull = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtinvoicedate = New System.Windows.Forms.DateTimePicker()
        Me.cmbchallnid = New System.Windows.Forms.ComboBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.prdReport = New System.Windows.Forms.PrintDialog()
        Me.dlgPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.Pdcreport = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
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
        CType(Me.pctcomplogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PrintINVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctcomplogo
        '
        Me.pctcomplogo.Image = CType(resources.GetObject("pctcomplogo.Image"), System.Drawing.Image)
        Me.pctcomplogo.Location = New System.Drawing.Point(34, 12)
        Me.pctcomplogo.Name = "pctcomplogo"
        Me.pctcomplogo.Size = New System.Drawing.Size(57, 32)
        Me.pctcomplogo.TabIndex = 81
        Me.pctcomplogo.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btncancel)
        Me.GroupBox3.Controls.Add(Me.btnPrint)
        Me.GroupBox3.Controls.Add(Me.PrintINVGrid)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(219, 99)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(895, 182)
        Me.GroupBox3.TabIndex = 80
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Invoice Details"
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(511, 79)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 123
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(511, 50)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 122
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'PrintINVGrid
        '
        Me.PrintINVGrid.AllowUserToAddRows = False
        Me.PrintINVGrid.AllowUserToDeleteRows = False
        Me.PrintINVGrid.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.PrintINVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PrintINVGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.godown, Me.ProductName, Me.Subcategory, Me.Type, Me.Qty})
        Me.PrintINVGrid.Location = New System.Drawing.Point(10, 20)
        Me.PrintINVGrid.Name = "PrintINVGrid"
        Me.PrintINVGrid.ReadOnly = True
        Me.PrintINVGrid.RowHeadersVisible = False
        Me.PrintINVGrid.Size = New System.Drawing.Size(450, 135)
        Me.PrintINVGrid.TabIndex = 7
        '
        'godown
        '
        Me.godown.HeaderText = "SLno"
        Me.godown.Name = "godown"
        Me.godown.ReadOnly = True
        Me.godown.Width = 120
        '
        'ProductName
        '
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.Name = "ProductName"
        Me.ProductName.ReadOnly = True
        Me.ProductName.Width = 200
        '
        'Subcategory
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Subcategory.DefaultCellStyle = DataGridViewCellStyle1
        Me.Subcategory.HeaderText = "Item"
        Me.Subcategory.Name = "Subcategory"
        Me.Subcategory.ReadOnly = True
        Me.Subcategory.Visible = False
        Me.Subcategory.Width = 60
        '
        'Type
        '
        Me.Type.HeaderText = "Unit"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Visible = False
        Me.Type.Width = 60
        '
        'Qty
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle2
        Me.Qty.HeaderText = "Quantity"
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbpartyid)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btnreset)
        Me.GroupBox1.Controls.Add(Me.btnpull)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtinvoicedate)
        Me.GroupBox1.Controls.Add(Me.cmbchallnid)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(219, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(895, 81)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pull Order"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "PARTY NAME"
        '
        'cmbpartyid
        '
        Me.cmbpartyid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbpartyid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpartyid.Enabled = False
        Me.cmbpartyid.FormattingEnabled = True
        Me.cmbpartyid.Location = New System.Drawing.Point(120, 51)
        Me.cmbpartyid.Name = "cmbpartyid"
        Me.cmbpartyid.Size = New System.Drawing.Size(368, 23)
        Me.cmbpartyid.TabIndex = 34
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(751, 51)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 21
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnreset
        '
        Me.btnreset.Location = New System.Drawing.Point(639, 51)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(106, 23)
        Me.btnreset.TabIndex = 20
        Me.btnreset.Text = "Reset"
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnpull
        '
        Me.btnpull.Location = New System.Drawing.Point(527, 51)
        Me.btnpull.Name = "btnpull"
        Me.btnpull.Size = New System.Drawing.Size(106, 23)
        Me.btnpull.TabIndex = 19
        Me.btnpull.Text = "Show"
        Me.btnpull.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(418, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Memo Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "MEMO  NO."
        '
        'dtinvoicedate
        '
        Me.dtinvoicedate.CustomFormat = "dd/MM/yyyy"
        Me.dtinvoicedate.Enabled = False
        Me.dtinvoicedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtinvoicedate.Location = New System.Drawing.Point(511, 20)
        Me.dtinvoicedate.Name = "dtinvoicedate"
        Me.dtinvoicedate.Size = New System.Drawing.Size(118, 21)
        Me.dtinvoicedate.TabIndex = 2
        '
        'cmbchallnid
        '
        Me.cmbchallnid.FormattingEnabled = True
        Me.cmbchallnid.Location = New System.Drawing.Point(120, 20)
        Me.cmbchallnid.Name = "cmbchallnid"
        Me.cmbchallnid.Size = New System.Drawing.Size(284, 23)
        Me.cmbchallnid.TabIndex = 1
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(132, 24)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 83
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(116, 5)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 82
        Me.txtUsrId.Visible = False
        '
        'prdReport
        '
        Me.prdReport.UseEXDialog = True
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
        'GroupBox2
        '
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
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(34, 298)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1174, 75)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Challan Details"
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
        'ChallanReprintGST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1266, 553)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.pctcomplogo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ChallanReprintGST"
        Me.Text = "ChallanReprintGST"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pctcomplogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PrintINVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pctcomplogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents PrintINVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents godown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subcategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents btnpull As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtinvoicedate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbchallnid As System.Windows.Forms.ComboBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents prdReport As System.Windows.Forms.PrintDialog
    Friend WithEvents dlgPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Pdcreport As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtwarranty As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtdisclaimer As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtdrivername As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents dtdespatcheddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtdespatchedthru As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents dtorderdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
End Class
