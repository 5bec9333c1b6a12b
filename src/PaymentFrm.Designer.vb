<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaymentFrm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SUBMITCRTLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLOSEALTCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtpaymentno = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbinvoice = New System.Windows.Forms.ComboBox()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtpartyname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtbillamt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtbalance = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpaymentdate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtamount = New System.Windows.Forms.TextBox()
        Me.rdbtncash = New System.Windows.Forms.RadioButton()
        Me.rdbtncheque = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtchequeno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtchequedate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtbankname = New System.Windows.Forms.TextBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SUBMITCRTLSToolStripMenuItem, Me.CLOSEALTCToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.SUBMITCRTLSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SUBMITCRTLSToolStripMenuItem.Name = "SUBMITCRTLSToolStripMenuItem"
        Me.SUBMITCRTLSToolStripMenuItem.Text = "SUBMIT (CRTL+S)"
        Me.CLOSEALTCToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CLOSEALTCToolStripMenuItem.Name = "CLOSEALTCToolStripMenuItem"
        Me.CLOSEALTCToolStripMenuItem.Text = "CLOSE (ALT+C)"
        '
        'hidden user and office
        '
        Me.txtUsrId.Visible = False
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtofficeid.Visible = False
        Me.txtofficeid.Name = "txtofficeid"
        '
        'payment number and invoice
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(240, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Payment No"
        Me.txtpaymentno.Location = New System.Drawing.Point(320, 137)
        Me.txtpaymentno.Name = "txtpaymentno"
        Me.txtpaymentno.ReadOnly = True
        Me.txtpaymentno.Size = New System.Drawing.Size(120, 20)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Invoice No"
        Me.cmbinvoice.Location = New System.Drawing.Point(120, 37)
        Me.cmbinvoice.Name = "cmbinvoice"
        Me.cmbinvoice.Size = New System.Drawing.Size(150, 21)
        Me.btnshow.Location = New System.Drawing.Point(280, 35)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.Text = "Show"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Party"
        Me.txtpartyname.Location = New System.Drawing.Point(120, 67)
        Me.txtpartyname.Name = "txtpartyname"
        Me.txtpartyname.ReadOnly = True
        Me.txtpartyname.Size = New System.Drawing.Size(250, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Invoice Amount"
        Me.txtbillamt.Location = New System.Drawing.Point(120, 97)
        Me.txtbillamt.Name = "txtbillamt"
        Me.txtbillamt.ReadOnly = True
        Me.txtbillamt.Size = New System.Drawing.Size(100, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Balance"
        Me.txtbalance.Location = New System.Drawing.Point(300, 97)
        Me.txtbalance.Name = "txtbalance"
        Me.txtbalance.ReadOnly = True
        Me.txtbalance.Size = New System.Drawing.Size(100, 20)
        '
        'payment
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Payment Date"
        Me.dtpaymentdate.CustomFormat = "dd/MM/yyyy"
        Me.dtpaymentdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpaymentdate.Location = New System.Drawing.Point(120, 137)
        Me.dtpaymentdate.Name = "dtpaymentdate"
        Me.dtpaymentdate.Size = New System.Drawing.Size(110, 20)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Amount"
        Me.txtamount.Location = New System.Drawing.Point(120, 167)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(100, 20)
        Me.rdbtncash.AutoSize = True
        Me.rdbtncash.Checked = True
        Me.rdbtncash.Location = New System.Drawing.Point(240, 168)
        Me.rdbtncash.Name = "rdbtncash"
        Me.rdbtncash.Text = "Cash"
        Me.rdbtncheque.AutoSize = True
        Me.rdbtncheque.Location = New System.Drawing.Point(320, 168)
        Me.rdbtncheque.Name = "rdbtncheque"
        Me.rdbtncheque.Text = "Cheque"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Cheque No"
        Me.txtchequeno.Location = New System.Drawing.Point(120, 200)
        Me.txtchequeno.Name = "txtchequeno"
        Me.txtchequeno.Size = New System.Drawing.Size(110, 20)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(240, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Cheque Date"
        Me.dtchequedate.CustomFormat = "dd/MM/yyyy"
        Me.dtchequedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtchequedate.Location = New System.Drawing.Point(320, 200)
        Me.dtchequedate.Name = "dtchequedate"
        Me.dtchequedate.Size = New System.Drawing.Size(110, 20)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Bank Name"
        Me.txtbankname.Location = New System.Drawing.Point(120, 230)
        Me.txtbankname.Name = "txtbankname"
        Me.txtbankname.Size = New System.Drawing.Size(250, 20)
        Me.btnsubmit.Location = New System.Drawing.Point(200, 270)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.Text = "Submit"
        Me.btncancel.Location = New System.Drawing.Point(281, 270)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btnclose.Location = New System.Drawing.Point(362, 270)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        '
        'PaymentFrm
        '
        Me.ClientSize = New System.Drawing.Size(460, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MenuStrip1, Me.txtUsrId, Me.txtofficeid, Me.Label10, Me.txtpaymentno, Me.Label1, Me.cmbinvoice, Me.btnshow, Me.Label2, Me.txtpartyname, Me.Label3, Me.txtbillamt, Me.Label4, Me.txtbalance,
                             Me.Label5, Me.dtpaymentdate, Me.Label6, Me.txtamount, Me.rdbtncash, Me.rdbtncheque, Me.Label7, Me.txtchequeno, Me.Label8, Me.dtchequedate, Me.Label9, Me.txtbankname, Me.btnsubmit, Me.btncancel, Me.btnclose})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "PaymentFrm"
        Me.Text = "PAYMENTS"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SUBMITCRTLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLOSEALTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtpaymentno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbinvoice As System.Windows.Forms.ComboBox
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtpartyname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbillamt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtbalance As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpaymentdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtamount As System.Windows.Forms.TextBox
    Friend WithEvents rdbtncash As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtncheque As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtchequeno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtchequedate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtbankname As System.Windows.Forms.TextBox
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
