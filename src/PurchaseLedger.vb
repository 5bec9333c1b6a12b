''' <summary>
''' Reports purchase payments from PaymentTable between two dates, for every party or one, either
''' one row per invoice (Summary) or one row per payment (Detail), with bill, discount, paid and due
''' totals. Load checks permission level 4 for the module found from the report name, fills the
''' party list and resets the options through the cancel handler. Show checks the permission again,
''' builds a parameterised query, fills the grid and sums the columns. PassedText and PassedcompText
''' must be set before loading, because Load and the queries read the user and office ids from the
''' boxes they fill.
''' </summary>
Public Class PurchaseLedger
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' Set once in Load and reused by the permission check in btnshow_Click.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Private _passedText As String
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' Load and the queries pass this text through CInt, so it must hold a whole number
            ' before the form loads.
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

    Private Sub PurchaseLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Purchase Ledgers"
        ' The module id comes from the report name through its report type, so renaming REPName
        ' changes which permission row is checked.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loadcombo()
            ' Reuses the cancel handler to start on Summary with all parties and an empty grid.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub loadcombo()
        Dim pars As New List(Of Object)
        Dim str As String = "SELECT distinct PaymentTable.PurchasePartyid, PartyName FROM PurchasePartyMaster INNER JOIN PaymentTable ON PurchasePartyMaster.PurchasePartyID = PaymentTable.PurchasePartyid"
        ' User 1 sees parties from every company; anyone else sees only parties paid under their
        ' own office. Each "?" is filled from pars in order.
        If CInt(txtUsrId.Text) <> 1 Then str = str & " WHERE PaymentTable.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        cmbpartyid.DataSource = cmn.load_datatable(str & " ORDER BY PartyName", pars)
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "PurchasePartyid"
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so the party picker shows only while Particular is
    ''' checked.
    ''' </summary>
    Private Sub rdbtnall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnall.CheckedChanged, rdbtnparticular.CheckedChanged
        Label1.Visible = rdbtnparticular.Checked
        cmbpartyid.Visible = rdbtnparticular.Checked
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        rdbtnsummary.Checked = True
        rdbtnall.Checked = True
        rdbtnall_CheckedChanged(Nothing, e)
        DataGridView.Rows.Clear()
        txtsumbill.Text = ""
        txtsumdisc.Text = ""
        txtsumpaid.Text = ""
        txtsumdue.Text = ""
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str, cond, key, lastkey As String
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim tot, totdisc, totpaid, totdue As Double

        ' The permission is checked again on each Show, and a failure closes the form back to
        ' MainFrm.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        If rdbtnparticular.Checked = True And cmbpartyid.Text = "" Then
            MsgBox("Select Party", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        DataGridView.Rows.Clear()
        cond = " WHERE PaymentDate >= ? and PaymentDate <= ?"
        ' Dates are added in the same order as the placeholders; later conditions append their
        ' values after these.
        pars.Add(dtfromdate.Value.Date) : pars.Add(dttodate.Value.Date)
        If rdbtnparticular.Checked = True Then cond = cond & " AND PurchasePartyid = ?" : pars.Add(Val(cmbpartyid.SelectedValue))
        If CInt(txtUsrId.Text) <> 1 Then cond = cond & " AND CompanyID = ?" : pars.Add(Val(txtofficeid.Text))

        ' Summary: one row per invoice; every payment row carries the bill, so it is taken once, and
        ' the lowest balance is the one left after the last payment.
        If rdbtnsummary.Checked = True Then
            ' The empty PaymentDate1 gives both query shapes the same column names, so the grid
            ' loop reads either one.
            str = "SELECT InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, CompanyID, '' as PaymentDate1, Max(GrandtotalAmount) AS BillAmt,"
            str = str & " Sum(DiscountAmt) AS DiscAmt, Sum(PaidAmount) AS PaidAmt, Min(BalanceAmount) AS BalAmt FROM PaymentTable" & cond
            str = str & " GROUP BY InvoiceNumber, InvoiceDate, PurchasePartyid, CompanyID ORDER BY CompanyID, InvoiceNumber, PurchasePartyid"
        Else
            str = "SELECT InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, CompanyID, format(PaymentDate,""dd/MM/yyyy"") as PaymentDate1,"
            str = str & " GrandtotalAmount AS BillAmt, DiscountAmt AS DiscAmt, PaidAmount AS PaidAmt, BalanceAmount AS BalAmt FROM PaymentTable" & cond
            ' Ordering by company, invoice and party keeps all rows of one invoice together, which
            ' the key test in the loop depends on.
            str = str & " ORDER BY CompanyID, InvoiceNumber, PurchasePartyid, PaymentID"
        End If
        PaymentDate.Visible = rdbtndetail.Checked
        dt = cmn.load_datatable(str, pars)

        If dt.Rows.Count > 0 Then
            lastkey = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As DataRow = dt.Rows(i)
                ' The serial number starts at 1, and company and party names are looked up row by
                ' row.
                Dim row As String() = New String() {i + 1, db.getcompname(r("CompanyID").ToString), db.getPartyName(r("PurchasePartyid").ToString, 2), r("InvoiceNumber").ToString, r("InvoiceDate1").ToString, _
                    r("PaymentDate1").ToString, Format(Val(r("BillAmt").ToString), "0.00"), Format(Val(r("DiscAmt").ToString), "0.00"), Format(Val(r("PaidAmt").ToString), "0.00"), Format(Val(r("BalAmt").ToString), "0.00")}
                DataGridView.Rows.Add(row)
                ' In Detail an invoice spans several rows: its bill counts once and its balance is
                ' the one on its last row.
                key = r("CompanyID").ToString & "|" & r("PurchasePartyid").ToString & "|" & r("InvoiceNumber").ToString
                ' The bill counts once per invoice, while discount and paid add on every row.
                ' Example: A (bill 1000, balance 600), A (balance 200), B (bill 500, balance 500)
                ' gives a bill total of 1500 and a due total of 200 + 500 = 700.
                If key <> lastkey Then
                    tot = tot + Val(r("BillAmt").ToString)
                    ' When a new invoice starts, the row before it holds the last balance of the
                    ' previous invoice. The first row has no predecessor, so it is skipped.
                    If i > 0 Then totdue = totdue + Val(dt.Rows(i - 1)("BalAmt").ToString)
                End If
                lastkey = key
                totdisc = totdisc + Val(r("DiscAmt").ToString)
                totpaid = totpaid + Val(r("PaidAmt").ToString)
            Next
            ' No key change follows the final invoice, so its last balance is added after the
            ' loop.
            totdue = totdue + Val(dt.Rows(dt.Rows.Count - 1)("BalAmt").ToString)
            txtsumbill.Text = Format(Val(tot), "0.00")
            txtsumdisc.Text = Format(Val(totdisc), "0.00")
            txtsumpaid.Text = Format(Val(totpaid), "0.00")
            txtsumdue.Text = Format(Val(totdue), "0.00")
        Else
            MsgBox("No Purchase Records Found", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
