''' <summary>
''' Reports sales value, cost and profit per product for a date range, together with the totals.
''' Load resolves the module id from the report name and requires level 4. Reset clears the grid,
''' sets both dates to today and zeroes the totals. Show runs one grouped query over sales and sale
''' returns. It then prices each product's net quantity with a separate average-cost query and fills
''' the grid and the totals row by row.
''' </summary>
Public Class ProfitLossStatement
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property

    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub ProfitLossStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Profit & Loss Statement"
        ' The module id comes from the report's type, which is looked up by the report's name.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        dtfromdate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        dttodate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        txttotsale.Text = Format(Val(0), "0.00")
        txttotcost.Text = Format(Val(0), "0.00")
        txtprofit.Text = Format(Val(0), "0.00")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ' Sale value is the taxable value (BillValue) of what was sold in the period, less the sale returns
    ' dated in it at their sale lines' taxable value per unit; its cost is that net quantity at the
    ' product's average purchase unit price before GST.
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim dt As DataTable
        Dim cost, totsale, totcost As Double
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Each half of the UNION ALL gives one row per sale or return line, keyed by group,
            ' company, product and item. The outer query sums these rows per product, so returns
            ' reduce both the quantity and the value.
            str = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, Sum(Qty) AS SumQty, Sum(Bill) AS SumBill FROM"
            str = str & " (SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity AS Qty, BillValue AS Bill"
            str = str & " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
            str = str & " WHERE CashMemoDate >= ? and CashMemoDate <= ?"
            str = str & " UNION ALL SELECT SaleReturnTableDetail.GroupID, SaleReturnTableDetail.ProductCompanyID, SaleReturnTableDetail.ProductID, SaleReturnTableDetail.ProductItemID,"
            ' A return line is valued pro rata from the matching sale line (same SaleID and SLno):
            ' returning 2 of 10 units billed at 1000 gives -2 and -200.
            str = str & " -SaleReturnTableDetail.Quantity, -SaleReturnTableDetail.Quantity * BillValue / SaleTableDetail.Quantity"
            str = str & " FROM (SaleReturnTableMain INNER JOIN SaleReturnTableDetail ON SaleReturnTableMain.SaleReturnID = SaleReturnTableDetail.SaleReturnID)"
            str = str & " INNER JOIN SaleTableDetail ON (SaleReturnTableMain.SaleID = SaleTableDetail.SaleID and SaleReturnTableDetail.SLno = SaleTableDetail.SLno)"
            str = str & " WHERE SaleRetMemoDate >= ? and SaleRetMemoDate <= ?) AS Sold"
            str = str & " GROUP BY GroupID, ProductCompanyID, ProductID, ProductItemID ORDER BY GroupID, ProductCompanyID, ProductID, ProductItemID"
            ' The four ? marks are filled by position: from and to for sales, then from and to for
            ' returns. .Date drops the pickers' time part.
            dt = cmn.load_datatable(str, New List(Of Object) From {dtfromdate.Value.Date, dttodate.Value.Date, dtfromdate.Value.Date, dttodate.Value.Date})
            DataGridView.Rows.Clear()
            totsale = 0
            totcost = 0
            For i As Integer = 0 To dt.Rows.Count - 1
                ' This is the average unit price over all purchase lines of the product, weighted
                ' by quantity and not limited to the period. For example, 10 at 50 and 30 at 70
                ' give 2600 / 40 = 65.
                cost = Val(db.SelectDataParams("SELECT Sum(Quantity*UnitPrice)/Sum(Quantity) FROM PurchaseTableDetail WHERE GroupID = ? and ProductCompanyID = ? and ProductID = ? and ProductItemID = ?", _
                    Val(dt.Rows(i)("GroupID").ToString), Val(dt.Rows(i)("ProductCompanyID").ToString), Val(dt.Rows(i)("ProductID").ToString), Val(dt.Rows(i)("ProductItemID").ToString)))
                ' Cost is the period's net quantity times that average; 8 units at 65 cost 520.
                cost = cost * Val(dt.Rows(i)("SumQty").ToString)
                totsale = totsale + Val(dt.Rows(i)("SumBill").ToString)
                totcost = totcost + cost
                ' Columns are serial number, product name, net quantity, sale value, cost and
                ' profit, which is sale value less cost.
                DataGridView.Rows.Add(New String() {i + 1, db.getProductName(dt.Rows(i)("GroupID").ToString, dt.Rows(i)("ProductCompanyID").ToString, dt.Rows(i)("ProductID").ToString, dt.Rows(i)("ProductItemID").ToString), _
                    dt.Rows(i)("SumQty").ToString, Format(Val(dt.Rows(i)("SumBill").ToString), "0.00"), Format(cost, "0.00"), Format(Val(dt.Rows(i)("SumBill").ToString) - cost, "0.00")})
            Next
            txttotsale.Text = Format(totsale, "0.00")
            txttotcost.Text = Format(totcost, "0.00")
            txtprofit.Text = Format(totsale - totcost, "0.00")
            ' With no rows, the totals already show 0.00 before the message appears.
            If dt.Rows.Count = 0 Then
                MsgBox("No Sale Records Found", MsgBoxStyle.Information, "Trader")
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub
End Class
