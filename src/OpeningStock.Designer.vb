<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpeningStock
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Godname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrdType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Officeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Companyid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Productid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stocktransid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prtype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1203, 38)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 45
        Me.txtofficeid.Visible = False
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1203, 12)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 44
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnsubmit)
        Me.GroupBox1.Controls.Add(Me.DataGridView)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(73, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1047, 735)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(941, 347)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 47
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(941, 304)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 46
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(941, 261)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 45
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.Godname, Me.PrdType, Me.Group, Me.Category, Me.Item, Me.Officeid, Me.GodownID, Me.groupid, Me.Companyid, Me.Productid, Me.itemid, Me.StockValue, Me.stocktransid, Me.prtype})
        Me.DataGridView.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(919, 710)
        Me.DataGridView.TabIndex = 44
        '
        'SLno
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SLno.DefaultCellStyle = DataGridViewCellStyle7
        Me.SLno.HeaderText = "SL No."
        Me.SLno.Name = "SLno"
        Me.SLno.Width = 60
        '
        'Godname
        '
        Me.Godname.HeaderText = "Godown"
        Me.Godname.Name = "Godname"
        Me.Godname.ReadOnly = True
        '
        'PrdType
        '
        Me.PrdType.HeaderText = "Prd. Type"
        Me.PrdType.Name = "PrdType"
        Me.PrdType.ReadOnly = True
        Me.PrdType.Visible = False
        Me.PrdType.Width = 150
        '
        'Group
        '
        Me.Group.HeaderText = "Group "
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        Me.Group.Width = 150
        '
        'Category
        '
        Me.Category.HeaderText = "Product"
        Me.Category.Name = "Category"
        Me.Category.ReadOnly = True
        Me.Category.Width = 200
        '
        'Item
        '
        Me.Item.HeaderText = "Item"
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        '
        'Officeid
        '
        Me.Officeid.HeaderText = "Officeid"
        Me.Officeid.Name = "Officeid"
        Me.Officeid.Visible = False
        '
        'GodownID
        '
        Me.GodownID.HeaderText = "Godownid"
        Me.GodownID.Name = "GodownID"
        Me.GodownID.Visible = False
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
        'StockValue
        '
        Me.StockValue.HeaderText = "Stock Value"
        Me.StockValue.Name = "StockValue"
        '
        'stocktransid
        '
        Me.stocktransid.HeaderText = "stocktransid"
        Me.stocktransid.Name = "stocktransid"
        Me.stocktransid.Visible = False
        '
        'prtype
        '
        Me.prtype.HeaderText = "prtype"
        Me.prtype.Name = "prtype"
        Me.prtype.Visible = False
        '
        'OpeningStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1272, 750)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "OpeningStock"
        Me.Text = "OpeningStock"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrdType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Officeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Companyid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Productid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StockValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents stocktransid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prtype As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
