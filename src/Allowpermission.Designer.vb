<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Allowpermission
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
        Me.cmbloginid = New System.Windows.Forms.ComboBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.SLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModuleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AllowAdd = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AllowEdit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AllowDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AllowView = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ModID = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Label21.Text = "Allow Permission Screen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbloginid)
        Me.GroupBox1.Controls.Add(Me.btnsubmit)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(386, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(476, 110)
        Me.GroupBox1.Text = "Allow Permission"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 30)
        Me.Label1.Text = "Login Name"
        '
        'cmbloginid
        '
        Me.cmbloginid.Name = "cmbloginid"
        Me.cmbloginid.BackColor = System.Drawing.Color.NavajoWhite
        Me.cmbloginid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbloginid.Location = New System.Drawing.Point(209, 27)
        Me.cmbloginid.Size = New System.Drawing.Size(223, 23)
        '
        'btnsubmit
        '
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Location = New System.Drawing.Point(126, 70)
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.Text = "Update"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Location = New System.Drawing.Point(207, 70)
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Location = New System.Drawing.Point(288, 70)
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataGridView)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(46, 130)
        Me.GroupBox2.Size = New System.Drawing.Size(800, 420)
        Me.GroupBox2.Text = "Module Permissions"
        Me.GroupBox2.TabStop = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNo, Me.ModuleName, Me.AllowAdd, Me.AllowEdit, Me.AllowDelete, Me.AllowView, Me.ModID})
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.Location = New System.Drawing.Point(21, 20)
        Me.DataGridView.Size = New System.Drawing.Size(740, 380)
        Me.DataGridView.RowHeadersVisible = False
        '
        'SLNo
        '
        Me.SLNo.Name = "SLNo"
        Me.SLNo.HeaderText = "SL No"
        Me.SLNo.Width = 60
        Me.SLNo.ReadOnly = True
        '
        'ModuleName
        '
        Me.ModuleName.Name = "ModuleName"
        Me.ModuleName.HeaderText = "Module"
        Me.ModuleName.Width = 250
        Me.ModuleName.ReadOnly = True
        '
        'AllowAdd
        '
        Me.AllowAdd.Name = "AllowAdd"
        Me.AllowAdd.HeaderText = "Add"
        Me.AllowAdd.Width = 80
        '
        'AllowEdit
        '
        Me.AllowEdit.Name = "AllowEdit"
        Me.AllowEdit.HeaderText = "Edit"
        Me.AllowEdit.Width = 80
        '
        'AllowDelete
        '
        Me.AllowDelete.Name = "AllowDelete"
        Me.AllowDelete.HeaderText = "Delete"
        Me.AllowDelete.Width = 80
        '
        'AllowView
        '
        Me.AllowView.Name = "AllowView"
        Me.AllowView.HeaderText = "View"
        Me.AllowView.Width = 80
        '
        'ModID
        '
        Me.ModID.Name = "ModID"
        Me.ModID.HeaderText = "ModuleID"
        Me.ModID.Visible = False
        '
        'Allowpermission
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
        Me.Name = "Allowpermission"
        Me.Text = "Allowpermission"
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
    Friend WithEvents cmbloginid As System.Windows.Forms.ComboBox
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModuleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AllowAdd As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AllowEdit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AllowDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AllowView As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ModID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
