<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GodownMaster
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
        Me.txtgodownname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtgodownaddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtgodownphone = New System.Windows.Forms.TextBox()
        Me.txtgodownid = New System.Windows.Forms.TextBox()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownPhoneNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GodownID = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Label21.Text = "Godown Entry Screen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtgodownname)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtgodownaddress)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtgodownphone)
        Me.GroupBox1.Controls.Add(Me.txtgodownid)
        Me.GroupBox1.Controls.Add(Me.btnadd)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(386, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(476, 160)
        Me.GroupBox1.Text = "Create Godown"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(95, 30)
        Me.Label1.Text = "Godown Name"
        '
        'txtgodownname
        '
        Me.txtgodownname.Name = "txtgodownname"
        Me.txtgodownname.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtgodownname.Location = New System.Drawing.Point(209, 27)
        Me.txtgodownname.Size = New System.Drawing.Size(223, 21)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(95, 57)
        Me.Label2.Text = "Address"
        '
        'txtgodownaddress
        '
        Me.txtgodownaddress.Name = "txtgodownaddress"
        Me.txtgodownaddress.Location = New System.Drawing.Point(209, 54)
        Me.txtgodownaddress.Size = New System.Drawing.Size(223, 21)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(95, 84)
        Me.Label3.Text = "Phone No"
        '
        'txtgodownphone
        '
        Me.txtgodownphone.Name = "txtgodownphone"
        Me.txtgodownphone.Location = New System.Drawing.Point(209, 81)
        Me.txtgodownphone.Size = New System.Drawing.Size(223, 21)
        '
        'txtgodownid
        '
        Me.txtgodownid.Name = "txtgodownid"
        Me.txtgodownid.Location = New System.Drawing.Point(20, 27)
        Me.txtgodownid.Size = New System.Drawing.Size(47, 21)
        Me.txtgodownid.Visible = False
        '
        'btnadd
        '
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Location = New System.Drawing.Point(126, 124)
        Me.btnadd.Size = New System.Drawing.Size(75, 23)
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Location = New System.Drawing.Point(207, 124)
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Location = New System.Drawing.Point(288, 124)
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(46, 180)
        Me.GroupBox2.Size = New System.Drawing.Size(1114, 360)
        Me.GroupBox2.Text = "Godown Details"
        Me.GroupBox2.TabStop = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.GodownName, Me.GodownAddress, Me.GodownPhoneNo, Me.GodownID})
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.Location = New System.Drawing.Point(21, 20)
        Me.DataGridView.Size = New System.Drawing.Size(1045, 320)
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersVisible = False
        '
        'SLNo
        '
        Me.SLNo.Name = "SLNo"
        Me.SLNo.HeaderText = "SL No"
        '
        'GodownName
        '
        Me.GodownName.Name = "GodownName"
        Me.GodownName.HeaderText = "Godown Name"
        Me.GodownName.Width = 300
        '
        'GodownAddress
        '
        Me.GodownAddress.Name = "GodownAddress"
        Me.GodownAddress.HeaderText = "Address"
        Me.GodownAddress.Width = 400
        '
        'GodownPhoneNo
        '
        Me.GodownPhoneNo.Name = "GodownPhoneNo"
        Me.GodownPhoneNo.HeaderText = "Phone No"
        Me.GodownPhoneNo.Width = 200
        '
        'GodownID
        '
        Me.GodownID.Name = "GodownID"
        Me.GodownID.HeaderText = "GodownID"
        Me.GodownID.Visible = False
        '
        'GodownMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1264, 572)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "GodownMaster"
        Me.Text = "GodownMaster"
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
    Friend WithEvents txtgodownname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtgodownaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtgodownphone As System.Windows.Forms.TextBox
    Friend WithEvents txtgodownid As System.Windows.Forms.TextBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownPhoneNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
