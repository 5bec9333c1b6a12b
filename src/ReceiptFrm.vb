''' <summary>
''' Records money received against a sale bill. ReceiptTable holds several rows per sale: the sale's
''' own row carries the bill amount, and each receipt adds a row with the amount paid and the new,
''' lower balance. A bill's open balance is therefore the smallest balance among its rows. The user
''' shows an open bill and enters a cash or cheque payment, and submit writes a ReceiptTable row and
''' a matching ReceiptDetailsTable row, deleting the first if the second fails. Receipt numbers join
''' the financial year, a prefix and the BillFor counter, which advances only after a full save.
''' </summary>
Public Class ReceiptFrm

    Private cmn As New clsComn
    Private db As New clsDB
    Private Moduleid As Integer = 0
    Private Const BillFor As Integer = 11       'BillMaster: receipt

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
    Private _passedText As String
    ''' <summary>
    ''' The user id must be set before the form loads, since Load checks permission against
    ''' txtUsrId.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
    End Property

    Private _PassedCompText As String
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub ReceiptFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        Me.Text = db.getheader
        Moduleid = 16         'Receipts
        ' Either right opens the form, but btnsubmit needs right 1.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    'Sale bills of this office whose last balance is still above 0
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        txtpartyname.Text = ""
        txtbillamt.Text = ""
        txtbalance.Text = ""
        txtamount.Text = ""
        txtchequeno.Text = ""
        txtbankname.Text = ""
        rdbtncash.Checked = True
        ' Grouping by sale and memo gives one entry per bill, and a bill whose balance reaches 0
        ' drops out of this list at the next reset.
        cmbcashmemo.DataSource = cmn.load_datatable("SELECT SaleID, CashMemoNumb FROM ReceiptTable where CompanyID=? GROUP BY SaleID, CashMemoNumb HAVING Min(BalanceAmount) > 0 ORDER BY CashMemoNumb", New List(Of Object) From {Val(txtofficeid.Text)})
        cmbcashmemo.DisplayMember = "CashMemoNumb"
        cmbcashmemo.ValueMember = "SaleID"
        cmbcashmemo.Text = ""
        getorderno()
    End Sub

    Private Sub getorderno()
        Dim tmpyr As Integer = Year(Convert.ToDateTime(dtreceiptdate.Text))
        ' Same April-start year as elsewhere: a March receipt in year Y is numbered under Y-1, and
        ' the counter is padded to four digits.
        If Month(Convert.ToDateTime(dtreceiptdate.Text)) <= 3 Then tmpyr = tmpyr - 1
        txtreceiptno.Text = (tmpyr & "/") + db.getprefix(BillFor) + "/" + Format(Val(db.getBillnumber(BillFor)), "0000")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        txtbalance.Text = ""
        If cmbcashmemo.Text = "" Or cmbcashmemo.SelectedValue Is Nothing Then
            MsgBox("Sale Memo Not Selected", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        ' With no GROUP BY, the aggregates always return one row, so Rows(0) exists. Sum of
        ' GrandtotalAmount gives the bill amount because only the sale's own row carries it.
        Dim dt As DataTable = cmn.load_datatable("SELECT First(SellerPartyid) AS Party, Sum(GrandtotalAmount) AS Bill, Min(BalanceAmount) AS Bal FROM ReceiptTable where SaleID=?", New List(Of Object) From {cmbcashmemo.SelectedValue})
        txtpartyname.Text = db.getPartyName(dt.Rows(0)("Party").ToString, 1)
        txtbillamt.Text = dt.Rows(0)("Bill").ToString
        txtbalance.Text = dt.Rows(0)("Bal").ToString
    End Sub

    ''' <summary>
    ''' Handles only rdbtncash, but it fires whenever the pair toggles, since checking cheque
    ''' unchecks cash.
    ''' </summary>
    Private Sub rdbtncash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtncash.CheckedChanged
        txtchequeno.Enabled = rdbtncheque.Checked
        dtchequedate.Enabled = rdbtncheque.Checked
        txtbankname.Enabled = rdbtncheque.Checked
    End Sub

    'Each receipt is a new ReceiptTable row carrying the bill's new balance (bill amount only on the sale's own row)
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        Dim amt As Double = Val(txtamount.Text)
        ' btnshow blanks the balance first, so an empty balance means no bill has been shown since
        ' the last reset.
        If txtbalance.Text = "" Then
            MsgBox("Sale Memo Not Shown", MsgBoxStyle.Information, "Trader")
            Exit Sub
        ElseIf amt <= 0 Or amt > Val(txtbalance.Text) Then
            MsgBox("Amount has to be more than 0 and not more than the Balance " & txtbalance.Text, MsgBoxStyle.Information, "Trader")
            Exit Sub
        ElseIf rdbtncheque.Checked And (txtchequeno.Text = "" Or txtbankname.Text = "") Then
            MsgBox("Cheque No and Bank Name are Mandatory", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        getorderno()
        ' Rounded to 2 places so that a full payment gives exactly 0, which the settled flag in
        ' the insert tests.
        Dim newbal As Double = Math.Round(Val(txtbalance.Text) - amt, 2)
        Dim recid, detid As Double
        Dim ret As Integer
        Dim dt As DataTable = cmn.load_datatable("SELECT CashMemoNumb, Format(CashMemoDate,""dd/MM/yyyy"") as MemoDate, SellerPartyid FROM ReceiptTable where SaleID=?", New List(Of Object) From {cmbcashmemo.SelectedValue})
        Dim memo As String = dt.Rows(0)("CashMemoNumb").ToString
        Dim memodate As String = dt.Rows(0)("MemoDate").ToString
        If db.SelectData("Select count(ReceiptID) from ReceiptTable") = 0 Then
            recid = 1
        Else
            recid = db.SelectData("Select max(ReceiptID) as mid from ReceiptTable") + 1
        End If
        ' The flag argument is -1 when this payment clears the bill and 0 otherwise.
        ret = db.insrtReceiptTable(recid, cmbcashmemo.SelectedValue, memo, memodate, dtreceiptdate.Text, txtofficeid.Text, dt.Rows(0)("SellerPartyid"), 0, amt, 0, newbal, IIf(newbal = 0, -1, 0), txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
        If ret = 0 Then
            If db.SelectData("Select count(ReceiptDetailsID) from ReceiptDetailsTable") = 0 Then
                detid = 1
            Else
                detid = db.SelectData("Select max(ReceiptDetailsID) as mid from ReceiptDetailsTable") + 1
            End If
            ' Mode 1 is cash with empty cheque fields; mode 2 carries the cheque number, date and
            ' bank.
            If rdbtncash.Checked Then
                ret = db.insrtReceiptDetailsTable(detid, recid, cmbcashmemo.SelectedValue, memo, memodate, dtreceiptdate.Text, txtofficeid.Text, dt.Rows(0)("SellerPartyid"), 1, "", "01/01/1900", "", "", "01/01/1900", "", txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
            Else
                ret = db.insrtReceiptDetailsTable(detid, recid, cmbcashmemo.SelectedValue, memo, memodate, dtreceiptdate.Text, txtofficeid.Text, dt.Rows(0)("SellerPartyid"), 2, txtchequeno.Text, dtchequedate.Text, txtbankname.Text, "", "01/01/1900", "", txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
            End If
            ' If the detail row fails, the receipt row is removed so the bill's balance is not
            ' lowered without it.
            If ret <> 0 Then db.SelectDataParams("Delete from ReceiptTable where ReceiptID=?", recid)
        End If
        If ret = 0 Then
            ' The counter is bumped only after both rows exist, so a failed save leaves the number
            ' free.
            db.updtbillnumber(db.getBillnumber(BillFor) + 1, dtreceiptdate.Text, BillFor)
            MsgBox("Receipt " & txtreceiptno.Text & " Saved Successfully. Balance " & Format(newbal, "0.00"), MsgBoxStyle.Information, "Trader")
        Else
            MsgBox("Error in saving Receipt", MsgBoxStyle.Information, "Trader")
        End If
        btncancel_Click(Nothing, e)
    End Sub

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub
    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub
End Class
