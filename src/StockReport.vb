''' <summary>
''' Lists stock transactions for a date range as a ledger with inward and outward columns and their
''' totals. Load checks the report permission and fills the godown and active-product filters. Show
''' builds a parameterised query from the dates, the user's office and the chosen filters. It then
''' places each row's quantity under In or Out according to its transaction code. The user id and
''' office arrive through PassedText and PassedcompText and must be numeric, because CInt and Val
''' read them.
''' </summary>
Public Class StockReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds CS_NOCLOSE so the form is closed through btnclose, which brings MainFrm back.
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

    Private Sub StockReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Stock Transaction"
        ' The module ID comes from the report name, so the permission depends on how that report
        ' is registered.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            cmn.load_comboAll("Select GodownID, GodownName from GodownMaster order by GodownName", cmbgodownid, "GodownName", "GodownID")
            ' Only products with YNActive = -1 are offered as a filter.
            cmn.load_comboAll("SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName From ProductMaster WHERE YNActive = -1 ORDER BY GroupName, ProductCompanyName, ProductName, ItemName", cmbproductid, "ProdName", "MainProductID")
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        txttotin.Text = ""
        txttotout.Text = ""
        cmbgodownid.SelectedIndex = 0
        cmbproductid.SelectedIndex = 0
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str, code As String
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim qty, totin, totout As Double

        ' Permission is checked again on every Show, not only when the form loads.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        DataGridView.Rows.Clear()
        txttotin.Text = ""
        txttotout.Text = ""

        str = "SELECT StockTransaction.CompanyID, GodownID, (ProductName +"" - ""+ ItemName) AS ProdName, format(TransactionDate,""dd/MM/yyyy"") as TransactionDate1,"
        str = str & " OpeningStock, TransactionValue, ClosingStock, TransactionTypeCode"
        str = str & " FROM StockTransaction INNER JOIN ProductMaster ON (StockTransaction.GroupID = ProductMaster.GroupID AND StockTransaction.ProductCompanyID = ProductMaster.ProductCompanyID"
        str = str & " AND StockTransaction.ProductID = ProductMaster.ProductID AND StockTransaction.ProductItemID = ProductMaster.ProductItemID)"
        ' Both ends of the range are inclusive, and .Date removes the time of day from the
        ' pickers' values.
        str = str & " WHERE TransactionDate >= ? and TransactionDate <= ?"
        ' The placeholders are positional, so values must be added to pars in the same order as
        ' the ? marks they fill.
        pars.Add(dtfromdate.Value.Date) : pars.Add(dttodate.Value.Date)
        ' User 1 sees every office; any other user is limited to their own office.
        If CInt(txtUsrId.Text) <> 1 Then str = str & " AND StockTransaction.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        ' A combo showing "All" adds no filter for that field.
        If cmbgodownid.Text <> "All" Then str = str & " AND GodownID = ?" : pars.Add(Val(cmbgodownid.SelectedValue))
        If cmbproductid.Text <> "All" Then str = str & " AND MainProductID = ?" : pars.Add(Val(cmbproductid.SelectedValue))
        ' Sorting by office, godown and product, then transaction ID, keeps each product's rows in
        ' posting order, so each closing stock leads into the next opening stock.
        str = str & " ORDER BY StockTransaction.CompanyID, GodownID, GroupName, ProductCompanyName, ProductName, ItemName, StockTransactionID"
        dt = cmn.load_datatable(str, pars)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                code = dt.Rows(i)("TransactionTypeCode").ToString
                qty = Val(dt.Rows(i)("TransactionValue").ToString)
                ' Columns are serial number, date, office, godown, product, description, opening,
                ' in (7), out (8) and closing; in and out are filled below.
                Dim row As String() = New String() {i + 1, dt.Rows(i)("TransactionDate1").ToString, db.getcompname(dt.Rows(i)("CompanyID").ToString), db.getGodown(dt.Rows(i)("GodownID").ToString), _
                    dt.Rows(i)("ProdName").ToString, db.getTransactiondesc(code), dt.Rows(i)("OpeningStock").ToString, "", "", dt.Rows(i)("ClosingStock").ToString}
                ' Same in/out grouping of the codes as the stock entries use.
                Select Case code
                    ' STK-IN counts as inward here as well. A code in neither list leaves both in
                    ' and out blank and is left out of the totals.
                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV", "STK-IN"
                        row(7) = qty
                        totin = totin + qty
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        row(8) = qty
                        totout = totout + qty
                End Select
                DataGridView.Rows.Add(row)
            Next
            ' Totals cover only the rows the filters let through.
            txttotin.Text = Format(Val(totin), "0.00")
            txttotout.Text = Format(Val(totout), "0.00")
        Else
            MsgBox("No Stock Transactions Found", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
