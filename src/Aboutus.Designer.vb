<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aboutus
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblproduct = New System.Windows.Forms.Label()
        Me.lbldeveloper = New System.Windows.Forms.Label()
        Me.lblphone = New System.Windows.Forms.Label()
        Me.lblemail = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUsrId
        '
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Location = New System.Drawing.Point(360, 12)
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.Visible = False
        '
        'txtofficeid
        '
        Me.txtofficeid.Name = "txtofficeid"
        Me.txtofficeid.Location = New System.Drawing.Point(360, 40)
        Me.txtofficeid.Size = New System.Drawing.Size(47, 20)
        Me.txtofficeid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblproduct)
        Me.GroupBox1.Controls.Add(Me.lbldeveloper)
        Me.GroupBox1.Controls.Add(Me.lblphone)
        Me.GroupBox1.Controls.Add(Me.lblemail)
        Me.GroupBox1.Controls.Add(Me.btnclose)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(400, 170)
        Me.GroupBox1.Text = "About"
        Me.GroupBox1.TabStop = False
        '
        'lblproduct
        '
        Me.lblproduct.Name = "lblproduct"
        Me.lblproduct.AutoSize = True
        Me.lblproduct.Location = New System.Drawing.Point(20, 30)
        Me.lblproduct.Text = ""
        '
        'lbldeveloper
        '
        Me.lbldeveloper.Name = "lbldeveloper"
        Me.lbldeveloper.AutoSize = True
        Me.lbldeveloper.Location = New System.Drawing.Point(20, 60)
        Me.lbldeveloper.Text = ""
        '
        'lblphone
        '
        Me.lblphone.Name = "lblphone"
        Me.lblphone.AutoSize = True
        Me.lblphone.Location = New System.Drawing.Point(20, 85)
        Me.lblphone.Text = ""
        '
        'lblemail
        '
        Me.lblemail.Name = "lblemail"
        Me.lblemail.AutoSize = True
        Me.lblemail.Location = New System.Drawing.Point(20, 110)
        Me.lblemail.Text = ""
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Location = New System.Drawing.Point(162, 135)
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Aboutus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(424, 194)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtofficeid)
        Me.Controls.Add(Me.txtUsrId)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aboutus"
        Me.Text = "Aboutus"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblproduct As System.Windows.Forms.Label
    Friend WithEvents lbldeveloper As System.Windows.Forms.Label
    Friend WithEvents lblphone As System.Windows.Forms.Label
    Friend WithEvents lblemail As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
