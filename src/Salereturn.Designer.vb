<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Salereturn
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtretmemono = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtreturndate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbsaleid = New System.Windows.Forms.ComboBox()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtpartyname = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtsaletotal = New System.Windows.Forms.TextBox()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtreturnremarks = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txttotalrefund = New System.Windows.Forms.TextBox()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'header
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Return Memo No"
        Me.txtretmemono.Location = New System.Drawing.Point(120, 37)
        Me.txtretmemono.Name = "txtretmemono"
        Me.txtretmemono.ReadOnly = True
        Me.txtretmemono.Size = New System.Drawing.Size(150, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(300, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Return Date"
        Me.dtreturndate.CustomFormat = "dd/MM/yyyy"
        Me.dtreturndate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtreturndate.Location = New System.Drawing.Point(380, 37)
        Me.dtreturndate.Name = "dtreturndate"
        Me.dtreturndate.Size = New System.Drawing.Size(110, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Sale Memo No"
        Me.cmbsaleid.Location = New System.Drawing.Point(120, 67)
        Me.cmbsaleid.Name = "cmbsaleid"
        Me.cmbsaleid.Size = New System.Drawing.Size(150, 21)
        Me.btnshow.Location = New System.Drawing.Point(280, 65)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.Text = "Show"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Party"
        Me.txtpartyname.Location = New System.Drawing.Point(120, 97)
        Me.txtpartyname.Name = "txtpartyname"
        Me.txtpartyname.ReadOnly = True
        Me.txtpartyname.Size = New System.Drawing.Size(250, 20)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(400, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Bill Amount"
        Me.txtsaletotal.Location = New System.Drawing.Point(480, 97)
        Me.txtsaletotal.Name = "txtsaletotal"
        Me.txtsaletotal.ReadOnly = True
        Me.txtsaletotal.Size = New System.Drawing.Size(150, 20)
        '
        'DataGridView: only Return Qty is entered
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.Location = New System.Drawing.Point(12, 130)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.Size = New System.Drawing.Size(760, 250)
        Me.DataGridView.Columns.Add("SlNo", "Sl No")
        Me.DataGridView.Columns.Add("Godown", "Godown")
        Me.DataGridView.Columns.Add("Product", "Product")
        Me.DataGridView.Columns.Add("Quantity", "Qty Sold")
        Me.DataGridView.Columns.Add("Returned", "Qty Returned")
        Me.DataGridView.Columns.Add("ReturnQty", "Return Qty")
        Me.DataGridView.Columns.Add("UnitPrice", "Unit Price")
        Me.DataGridView.Columns.Add("TotalSalePrice", "Total Price")
        For Each c As String In New String() {"GodownID", "GroupID", "ProductCompanyID", "ProductID", "ProductItemID"}
            Me.DataGridView.Columns.Add(c, c)
            Me.DataGridView.Columns(c).Visible = False
        Next
        For Each col As System.Windows.Forms.DataGridViewColumn In Me.DataGridView.Columns
            col.ReadOnly = (col.Name <> "ReturnQty")
        Next
        '
        'remarks and buttons
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 393)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Remarks"
        Me.txtreturnremarks.Location = New System.Drawing.Point(120, 390)
        Me.txtreturnremarks.Name = "txtreturnremarks"
        Me.txtreturnremarks.Size = New System.Drawing.Size(380, 20)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(540, 393)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Refund"
        Me.txttotalrefund.Location = New System.Drawing.Point(600, 390)
        Me.txttotalrefund.Name = "txttotalrefund"
        Me.txttotalrefund.ReadOnly = True
        Me.txttotalrefund.Size = New System.Drawing.Size(100, 20)
        Me.btnsubmit.Location = New System.Drawing.Point(535, 425)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnsubmit.Text = "Submit"
        Me.btncancel.Location = New System.Drawing.Point(616, 425)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.Text = "Cancel"
        Me.btnclose.Location = New System.Drawing.Point(697, 425)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.Text = "Close"
        '
        'Salereturn
        '
        Me.ClientSize = New System.Drawing.Size(784, 460)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MenuStrip1, Me.txtUsrId, Me.txtofficeid, Me.Label1, Me.txtretmemono, Me.Label2, Me.dtreturndate, Me.Label3, Me.cmbsaleid, Me.btnshow,
                             Me.Label4, Me.txtpartyname, Me.Label5, Me.txtsaletotal, Me.DataGridView, Me.Label6, Me.txtreturnremarks, Me.Label7, Me.txttotalrefund, Me.btnsubmit, Me.btncancel, Me.btnclose})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Salereturn"
        Me.Text = "SALE RETURN"
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SUBMITCRTLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLOSEALTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtretmemono As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtreturndate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbsaleid As System.Windows.Forms.ComboBox
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtpartyname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtsaletotal As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtreturnremarks As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txttotalrefund As System.Windows.Forms.TextBox
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
