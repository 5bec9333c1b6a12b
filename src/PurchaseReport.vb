''' <summary>
''' Lists purchase bills whose supplier invoice date falls in a chosen range. The list is either one
''' row per bill with its total, or one row per bill line with office, product, tax and cost. The
''' user may narrow it to one party, and any user id other than 1 sees only the parties and bills of
''' their own office. The report right (4) is checked on load, against a module id looked up from
''' the report's name, and again before each run. Conditions and their parameters are built side by
''' side because the queries use positional placeholders.
''' </summary>
Public Class PurchaseReport
    Dim cmn As New clsComn
    Dim db As New clsDB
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
    ''' <summary>
    ''' The user id must be numeric by the time the form loads, since Load and btnshow convert it
    ''' with CInt.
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

    Private Sub PurchaseReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Purchase Reports"
        ' The module id is found from the report name, so REPName must match the name held for
        ' this report.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loadcombo()
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub loadcombo()
        Dim pars As New List(Of Object)
        Dim str As String = "SELECT PurchasePartyID, PartyName FROM PurchasePartyMaster"
        ' The clause and its parameter are added together so the placeholder and its value stay
        ' matched; user 1 gets every party.
        If CInt(txtUsrId.Text) <> 1 Then str = str & " WHERE CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        cmbpartyid.DataSource = cmn.load_datatable(str & " ORDER BY PartyName", pars)
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "PurchasePartyID"
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so the party picker shows only while "particular" is chosen.
    ''' </summary>
    Private Sub rdbtnall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnall.CheckedChanged, rdbtnparticular.CheckedChanged
        Label1.Visible = rdbtnparticular.Checked
        cmbpartyid.Visible = rdbtnparticular.Checked
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        rdbtnsummary.Checked = True
        rdbtnall.Checked = True
        ' Called directly because setting Checked to the value it already has raises no
        ' CheckedChanged event, which would leave the picker as it was.
        rdbtnall_CheckedChanged(Nothing, e)
        SummaryGrid.Rows.Clear()
        Detailgrid.Rows.Clear()
        SummaryGroupbox.Visible = False
        DetailGroupBox.Visible = False
        txttotamt.Text = ""
        txtunittotal.Text = ""
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str, cond As String
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim tot As Double = 0

        ' The right is checked again on each run, not only at load.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        If rdbtnparticular.Checked = True And cmbpartyid.Text = "" Then
            MsgBox("Select Party", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        ' The range is on the supplier's invoice date, as in CostPriceReport.
        cond = " WHERE InvoiceDate >= ? and InvoiceDate <= ?"
        ' Parameters follow the order of the ? marks: from date, to date, then party, then office.
        ' .Date drops the time of day from the pickers.
        pars.Add(dtfromdate.Value.Date) : pars.Add(dttodate.Value.Date)
        If rdbtnparticular.Checked = True Then cond = cond & " AND PurchaseTableMain.PurchasePartyID = ?" : pars.Add(Val(cmbpartyid.SelectedValue))
        SummaryGrid.Rows.Clear()
        Detailgrid.Rows.Clear()
        SummaryGroupbox.Visible = rdbtnsummary.Checked
        DetailGroupBox.Visible = rdbtndetail.Checked

        If rdbtnsummary.Checked = True Then
            txttotamt.Text = ""
            ' PurchaseTableMain has no office; a bill belongs to an office through its lines.
            If CInt(txtUsrId.Text) <> 1 Then cond = cond & " AND PurchaseTableMain.PurchaseID IN (SELECT PurchaseID FROM PurchaseTableDetail WHERE CompanyID = ?)" : pars.Add(Val(txtofficeid.Text))
            str = "SELECT PurchaseBillNo, format(PurchaseBillDate,""dd/MM/yyyy"") as PurchaseBillDate1, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PartyName, TotalPurchaseValue"
            str = str & " FROM PurchaseTableMain INNER JOIN PurchasePartyMaster ON PurchaseTableMain.PurchasePartyID = PurchasePartyMaster.PurchasePartyID"
            dt = cmn.load_datatable(str & cond & " ORDER BY InvoiceDate, PurchaseTableMain.PurchaseID", pars)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The first column is a running number starting at 1; values are shown to 2 places
                ' but summed unrounded.
                Dim row As String() = New String() {i + 1, dt.Rows(i)("PurchaseBillNo").ToString, dt.Rows(i)("PurchaseBillDate1").ToString, dt.Rows(i)("InvoiceNumber").ToString, _
                    dt.Rows(i)("InvoiceDate1").ToString, dt.Rows(i)("PartyName").ToString, Format(Val(dt.Rows(i)("TotalPurchaseValue").ToString), "0.00")}
                tot = tot + Val(dt.Rows(i)("TotalPurchaseValue").ToString)
                SummaryGrid.Rows.Add(row)
            Next
            txttotamt.Text = Format(Val(tot), "0.00")
        Else
            txtunittotal.Text = ""
            ' Lines are filtered here by their own office, so a bill with lines in several offices
            ' shows only this office's lines.
            If CInt(txtUsrId.Text) <> 1 Then cond = cond & " AND PurchaseTableDetail.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
            str = "SELECT PurchaseBillNo, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PartyName, SlNo, PurchaseTableDetail.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID,"
            str = str & " Quantity, UnitPrice, SGSTAmt, CGSTAmt, IGSTAmt, TotalCostPrice"
            str = str & " FROM (PurchaseTableMain INNER JOIN PurchasePartyMaster ON PurchaseTableMain.PurchasePartyID = PurchasePartyMaster.PurchasePartyID)"
            str = str & " INNER JOIN PurchaseTableDetail ON PurchaseTableMain.PurchaseID = PurchaseTableDetail.PurchaseID"
            dt = cmn.load_datatable(str & cond & " ORDER BY InvoiceDate, PurchaseTableMain.PurchaseID, SlNo", pars)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As DataRow = dt.Rows(i)
                ' The tax column adds SGST, CGST and IGST, so 9.00 + 9.00 + 0 shows as 18.00.
                Dim row As String() = New String() {db.getcompname(r("CompanyID").ToString), r("PartyName").ToString, r("PurchaseBillNo").ToString, r("InvoiceDate1").ToString, r("SlNo").ToString, _
                    db.getProductName(r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString), r("Quantity").ToString, _
                    Format(Val(r("UnitPrice").ToString), "0.00"), Format(Val(r("SGSTAmt").ToString) + Val(r("CGSTAmt").ToString) + Val(r("IGSTAmt").ToString), "0.00"), Format(Val(r("TotalCostPrice").ToString), "0.00")}
                tot = tot + Val(r("TotalCostPrice").ToString)
                Detailgrid.Rows.Add(row)
            Next
            txtunittotal.Text = Format(Val(tot), "0.00")
        End If
        ' dt is whichever table was just loaded, so this message covers both layouts.
        If dt.Rows.Count = 0 Then MsgBox("No Purchase Records Found", MsgBoxStyle.Information, "Trader")
    End Sub
End Class
