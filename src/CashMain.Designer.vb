<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CashMain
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
        Me.dttodaysdate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcashinhand = New System.Windows.Forms.TextBox()
        Me.txtcashid = New System.Windows.Forms.TextBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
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
        Me.Label21.Text = "Cash Master Screen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dttodaysdate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtcashinhand)
        Me.GroupBox1.Controls.Add(Me.txtcashid)
        Me.GroupBox1.Controls.Add(Me.btnsubmit)
        Me.GroupBox1.Controls.Add(Me.btncancel)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(386, 40)
        Me.GroupBox1.Size = New System.Drawing.Size(476, 150)
        Me.GroupBox1.Text = "Cash Opening Balance"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(95, 30)
        Me.Label1.Text = "Date"
        '
        'dttodaysdate
        '
        Me.dttodaysdate.Name = "dttodaysdate"
        Me.dttodaysdate.CustomFormat = "dd/MM/yyyy"
        Me.dttodaysdate.Enabled = False
        Me.dttodaysdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dttodaysdate.Location = New System.Drawing.Point(209, 27)
        Me.dttodaysdate.Size = New System.Drawing.Size(120, 21)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 60)
        Me.Label2.Text = "Cash Opening Balance"
        '
        'txtcashinhand
        '
        Me.txtcashinhand.Name = "txtcashinhand"
        Me.txtcashinhand.BackColor = System.Drawing.Color.NavajoWhite
        Me.txtcashinhand.Location = New System.Drawing.Point(209, 57)
        Me.txtcashinhand.Size = New System.Drawing.Size(120, 21)
        '
        'txtcashid
        '
        Me.txtcashid.Name = "txtcashid"
        Me.txtcashid.Location = New System.Drawing.Point(20, 27)
        Me.txtcashid.Size = New System.Drawing.Size(47, 21)
        Me.txtcashid.Visible = False
        '
        'btnsubmit
        '
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Location = New System.Drawing.Point(126, 110)
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Location = New System.Drawing.Point(207, 110)
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Location = New System.Drawing.Point(288, 110)
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(386, 15)
        '
        'CashMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1264, 572)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Name = "CashMain"
        Me.Text = "CashMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dttodaysdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcashinhand As System.Windows.Forms.TextBox
    Friend WithEvents txtcashid As System.Windows.Forms.TextBox
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
