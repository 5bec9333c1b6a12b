<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompanyDetails))
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtcompSTATE = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtcompGST = New System.Windows.Forms.TextBox()
        Me.txtcompSTATECODE = New System.Windows.Forms.TextBox()
        Me.txtcomppan = New System.Windows.Forms.TextBox()
        Me.txtcompcst = New System.Windows.Forms.TextBox()
        Me.txtcompvat = New System.Windows.Forms.TextBox()
        Me.txtcompid = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcompemail = New System.Windows.Forms.TextBox()
        Me.txtcompphone = New System.Windows.Forms.TextBox()
        Me.txtcompaddress = New System.Windows.Forms.TextBox()
        Me.txtprodlicno = New System.Windows.Forms.TextBox()
        Me.txtcompname = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.SLno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProdLicen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SERTAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Compid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Action = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(1210, 9)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 12
        Me.txtUsrId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtcompSTATE)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtcompGST)
        Me.GroupBox1.Controls.Add(Me.txtcompSTATECODE)
        Me.GroupBox1.Controls.Add(Me.txtcomppan)
        Me.GroupBox1.Controls.Add(Me.txtcompcst)
        Me.GroupBox1.Controls.Add(Me.txtcompvat)
        Me.GroupBox1.Controls.Add(Me.txtcompid)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnsubmit)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtcompemail)
        Me.GroupBox1.Controls.Add(Me.txtcompphone)
        Me.GroupBox1.Controls.Add(Me.txtcompaddress)
        Me.GroupBox1.Controls.Add(Me.txtprodlicno)
        Me.GroupBox1.Controls.Add(Me.txtcompname)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1154, 250)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Company Details"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(753, 191)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Company STATE"
        '
        'txtcompSTATE
        '
        Me.txtcompSTATE.Location = New System.Drawing.Point(874, 186)
        Me.txtcompSTATE.Name = "txtcompSTATE"
        Me.txtcompSTATE.Size = New System.Drawing.Size(188, 20)
        Me.txtcompSTATE.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(407, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Company GST"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(48, 191)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "STATE CODE"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(764, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Company PAN"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(410, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Company CST"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(46, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Company VAT"
        '
        'txtcompGST
        '
        Me.txtcompGST.Location = New System.Drawing.Point(519, 188)
        Me.txtcompGST.Name = "txtcompGST"
        Me.txtcompGST.Size = New System.Drawing.Size(188, 20)
        Me.txtcompGST.TabIndex = 30
        '
        'txtcompSTATECODE
        '
        Me.txtcompSTATECODE.Location = New System.Drawing.Point(154, 186)
        Me.txtcompSTATECODE.Name = "txtcompSTATECODE"
        Me.txtcompSTATECODE.Size = New System.Drawing.Size(188, 20)
        Me.txtcompSTATECODE.TabIndex = 29
        '
        'txtcomppan
        '
        Me.txtcomppan.Location = New System.Drawing.Point(874, 153)
        Me.txtcomppan.Name = "txtcomppan"
        Me.txtcomppan.Size = New System.Drawing.Size(188, 20)
        Me.txtcomppan.TabIndex = 28
        '
        'txtcompcst
        '
        Me.txtcompcst.Location = New System.Drawing.Point(519, 159)
        Me.txtcompcst.Name = "txtcompcst"
        Me.txtcompcst.Size = New System.Drawing.Size(188, 20)
        Me.txtcompcst.TabIndex = 27
        '
        'txtcompvat
        '
        Me.txtcompvat.Location = New System.Drawing.Point(155, 158)
        Me.txtcompvat.Name = "txtcompvat"
        Me.txtcompvat.Size = New System.Drawing.Size(188, 20)
        Me.txtcompvat.TabIndex = 26
        '
        'txtcompid
        '
        Me.txtcompid.Location = New System.Drawing.Point(54, 100)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(65, 20)
        Me.txtcompid.TabIndex = 25
        Me.txtcompid.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(681, 217)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 24
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(600, 217)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 23
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(519, 217)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.TabIndex = 22
        Me.btnsubmit.Text = "Update"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(692, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Company Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(662, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Company Phone No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Company Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(435, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Product License Number"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Company Name"
        '
        'txtcompemail
        '
        Me.txtcompemail.Location = New System.Drawing.Point(807, 80)
        Me.txtcompemail.Name = "txtcompemail"
        Me.txtcompemail.Size = New System.Drawing.Size(308, 20)
        Me.txtcompemail.TabIndex = 4
        '
        'txtcompphone
        '
        Me.txtcompphone.Location = New System.Drawing.Point(807, 54)
        Me.txtcompphone.Name = "txtcompphone"
        Me.txtcompphone.Size = New System.Drawing.Size(174, 20)
        Me.txtcompphone.TabIndex = 3
        '
        'txtcompaddress
        '
        Me.txtcompaddress.Location = New System.Drawing.Point(196, 53)
        Me.txtcompaddress.Multiline = True
        Me.txtcompaddress.Name = "txtcompaddress"
        Me.txtcompaddress.Size = New System.Drawing.Size(458, 91)
        Me.txtcompaddress.TabIndex = 2
        '
        'txtprodlicno
        '
        Me.txtprodlicno.Enabled = False
        Me.txtprodlicno.Location = New System.Drawing.Point(604, 23)
        Me.txtprodlicno.Name = "txtprodlicno"
        Me.txtprodlicno.Size = New System.Drawing.Size(224, 20)
        Me.txtprodlicno.TabIndex = 1
        '
        'txtcompname
        '
        Me.txtcompname.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtcompname.Location = New System.Drawing.Point(196, 24)
        Me.txtcompname.Name = "txtcompname"
        Me.txtcompname.Size = New System.Drawing.Size(224, 20)
        Me.txtcompname.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1153, 238)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Companies"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLno, Me.CompName, Me.ProdLicen, Me.Phone, Me.Vat, Me.CST, Me.PAN, Me.SERTAX, Me.TIN, Me.Address, Me.email, Me.Compid, Me.C_ST, Me.Action})
        Me.DataGridView.Location = New System.Drawing.Point(11, 14)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        Me.DataGridView.Size = New System.Drawing.Size(1131, 211)
        Me.DataGridView.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label21.Location = New System.Drawing.Point(962, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(151, 15)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Company Entry Screen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(806, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Mandatory Field"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.NavajoWhite
        Me.TextBox1.Location = New System.Drawing.Point(829, 18)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 38
        '
        'txtofficeid
        '
        Me.txtofficeid.Location = New System.Drawing.Point(1210, 36)
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.TabIndex = 40
        Me.txtofficeid.Visible = False
        '
        'SLno
        '
        Me.SLno.HeaderText = "SLNo"
        Me.SLno.Name = "SLno"
        Me.SLno.ReadOnly = True
        Me.SLno.Width = 60
        '
        'CompName
        '
        Me.CompName.HeaderText = "CompanyName"
        Me.CompName.Name = "CompName"
        Me.CompName.ReadOnly = True
        Me.CompName.Width = 150
        '
        'ProdLicen
        '
        Me.ProdLicen.HeaderText = "License No"
        Me.ProdLicen.Name = "ProdLicen"
        Me.ProdLicen.ReadOnly = True
        Me.ProdLicen.Width = 150
        '
        'Phone
        '
        Me.Phone.HeaderText = "Phone"
        Me.Phone.Name = "Phone"
        Me.Phone.ReadOnly = True
        '
        'Vat
        '
        Me.Vat.HeaderText = "Vat"
        Me.Vat.Name = "Vat"
        Me.Vat.ReadOnly = True
        '
        'CST
        '
        Me.CST.HeaderText = "GST"
        Me.CST.Name = "CST"
        Me.CST.ReadOnly = True
        '
        'PAN
        '
        Me.PAN.HeaderText = "PAN"
        Me.PAN.Name = "PAN"
        Me.PAN.ReadOnly = True
        '
        'SERTAX
        '
        Me.SERTAX.HeaderText = "STATE"
        Me.SERTAX.Name = "SERTAX"
        Me.SERTAX.ReadOnly = True
        '
        'TIN
        '
        Me.TIN.HeaderText = "STATE CODE"
        Me.TIN.Name = "TIN"
        Me.TIN.ReadOnly = True
        '
        'Address
        '
        Me.Address.HeaderText = "Address"
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.Visible = False
        '
        'email
        '
        Me.email.HeaderText = "email"
        Me.email.Name = "email"
        Me.email.ReadOnly = True
        Me.email.Visible = False
        '
        'Compid
        '
        Me.Compid.HeaderText = "Companyid"
        Me.Compid.Name = "Compid"
        Me.Compid.ReadOnly = True
        Me.Compid.Visible = False
        '
        'C_ST
        '
        Me.C_ST.HeaderText = "CST"
        Me.C_ST.Name = "C_ST"
        Me.C_ST.ReadOnly = True
        Me.C_ST.Visible = False
        '
        'Action
        '
        Me.Action.HeaderText = ""
        Me.Action.Image = CType(resources.GetObject("Action.Image"), System.Drawing.Image)
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        Me.Action.Width = 60
        '
        'CompanyDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1269, 545)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "CompanyDetails"
        Me.Text = "CompanyDetails"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcompemail As System.Windows.Forms.TextBox
    Friend WithEvents txtcompphone As System.Windows.Forms.TextBox
    Friend WithEvents txtcompaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtprodlicno As System.Windows.Forms.TextBox
    Friend WithEvents txtcompname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents txtcompid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcompSTATE As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcompGST As System.Windows.Forms.TextBox
    Friend WithEvents txtcompSTATECODE As System.Windows.Forms.TextBox
    Friend WithEvents txtcomppan As System.Windows.Forms.TextBox
    Friend WithEvents txtcompcst As System.Windows.Forms.TextBox
    Friend WithEvents txtcompvat As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProdLicen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SERTAX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C_ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
End Class
