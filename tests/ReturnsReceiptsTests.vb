' Purchase return, sale return, receipt and payment: each job through its form, then the rules
' they rest on. Setup: godown 1, two products (items 1 and 2), a purchase of 10 of each at 590 a
' line, a sale of 4 of each at 250 a line (500, 100 paid), so 6 of each are in stock.
Public Class ReturnsReceiptsTests
    Private ReadOnly db As New clsDB
    ''' <summary>
    ''' Inside this class the constant hides VB's Today property, so each setup insert below gets
    ''' this fixed date text as its last argument.
    ''' </summary>
    Private Const Today As String = "10/12/2026"

    Public Sub New()
        TestUtil.FreshDb()
        db.insrtGodown(1, "Main Godown", "Road 1", "555")
        db.insrtpurparty(1, 1, "Supplier", "Road 2", "", "", "", "")
        db.insrtsellerparty(1, 1, "Buyer", "Road 3", "", "", "KERALA", "32")
        ' Grand total 1180 is the two purchase lines of 590 each; the invoice number INV-7 is what
        ' the payment form looks up.
        db.insrtpurchmain(1, "2026/PR/0001", "01/12/2026", 1, "INV-7", "30/11/2026", "01/12/2026", 1180, 1, Today)
        ' A payment row with nothing paid and balance 1180. This is the balance the payment form
        ' shows, and the balance the refusal test pays off exactly.
        db.insrtPaymentTable(1, 1, "INV-7", "30/11/2026", "01/12/2026", 1, 1, 1180, 0, 0, 1180, 1, Today)
        db.insrtsalemain(1, "2026/SL/0001", "05/12/2026", 1, 1, 500, 1, 0, 0, 500, 100, 400, 1, Today)
        ' The receipt row mirrors the sale: 100 paid, 400 left. The receipt tests start from this
        ' 400 (400 - 150 - 100 = 150), and 400.01 is one cent over it.
        db.insrtReceiptTable(1, 1, "2026/SL/0001", "05/12/2026", "05/12/2026", 1, 1, 500, 100, 0, 400, 0, 1, Today)
        For item As Integer = 1 To 2
            db.insrtProduct(item, 1, 1, 1, item, "Stationery", "Acme", "Pen", "Item" & item, 0, -1, 1, Today, "9608", 18)
            ' Each purchase line is 10 units at 50 (500), plus 45 and 45 of tax, so 590. That is
            ' 59 a unit, the price a purchase return refunds: 3 units give 177.
            db.insrtpurchdetail(item, 1, item, 1, 1, 1, 1, 1, item, 10, 60, 50, "9608", 9, 45, 9, 45, 0, 0, 590)
            ' Each sale line is 4 units at 50, taxable 200, plus 25 and 25 of tax, so 250. That is
            ' 62.5 a unit with tax, which a sale return refunds.
            db.insrtsaledetail(item, 1, item, 1, 1, 1, 1, item, 4, 50, 50, 200, 250, "9608", 12.5, 25, 12.5, 25, 0, 0, "P")
            ' Stock starts at 10 bought less 4 sold, so 6 of each item.
            db.insrtstockmain(item, 1, 1, 1, 1, 1, item, "05/12/2026", 6)
            ' IDs 1 and 3 are purchase moves, 2 and 4 are sale moves. Returns therefore add higher
            ' IDs, which is what LastMove's descending order picks up.
            db.insrtstocktransact(item * 2 - 1, 1, 1, 1, 1, 1, item, "01/12/2026", 0, 10, 10, "PUR")
            db.insrtstocktransact(item * 2, 1, 1, 1, 1, 1, item, "05/12/2026", 10, 4, 6, "SALE")
        Next
    End Sub

    ''' <summary>
    ''' The financial year starts in April: a run in March 2027 gives 2026, and one in April 2027
    ''' gives 2027. Memo numbers are expected to carry this prefix.
    ''' </summary>
    Private Function FY() As Integer
        Return Year(Now) - If(Month(Now) <= 3, 1, 0)
    End Function

    Private Function Stock(ByVal item As Integer) As Double
        Return CDbl(db.SelectData("Select StockValue from StockMain where ProductItemID=" & item))
    End Function

    Private Function LastMove(ByVal item As Integer) As String
        ' The newest move of the item, as "opening moved closing type". For example, "6 3 3
        ' PUR-RET" means 6 before, 3 returned, 3 left.
        Dim r As DataRow = TestUtil.Rows("Select OpeningStock, TransactionValue, ClosingStock, TransactionTypeCode from StockTransaction where ProductItemID=" & item & " order by StockTransactionID desc").Rows(0)
        Return String.Join(" ", r.ItemArray.Select(Function(v) v.ToString))
    End Function

    ''' <summary>
    ''' Column 5 of the grid holds the quantity to return for that line. Rows 0 and 1 are items 1
    ''' and 2 of purchase 2026/PR/0001. The Tab leaves the combo as a user would before Show.
    ''' </summary>
    Private Function PurchaseReturn(ByVal qty1 As String, ByVal qty2 As String) As PurchaseRefund
        Dim f = TestUtil.Open(Of PurchaseRefund)()
        TestUtil.Type(f.cmbpurchaseid, "2026/PR/0001" & vbTab)
        f.btnshow.PerformClick()
        f.DataGridView.Rows(0).Cells(5).Value = qty1
        f.DataGridView.Rows(1).Cells(5).Value = qty2
        f.btnsubmit.PerformClick()
        Return f
    End Function

    Private Function SaleReturn(ByVal qty1 As String, ByVal qty2 As String) As Salereturn
        Dim f = TestUtil.Open(Of Salereturn)()
        TestUtil.Type(f.cmbsaleid, "2026/SL/0001" & vbTab)
        f.btnshow.PerformClick()
        f.DataGridView.Rows(0).Cells(5).Value = qty1
        f.DataGridView.Rows(1).Cells(5).Value = qty2
        f.btnsubmit.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub PurchaseReturnTakesPartOfTwoLinesOutOfStock()
        ' Counter 4 numbers purchase returns. It is read before the return, so the memo number and
        ' the advance by one can be checked against it.
        Dim billno As Integer = db.getBillnumber(4)
        Dim f = PurchaseReturn("3", "2")
        Dim main As DataRow = TestUtil.Rows("Select * from PurchaseReturnTableMain").Rows(0)
        Assert.Equal(FY() & "/PRR/" & Format(billno, "0000"), main("PurchRetMemoNo"))
        ' 3 × 59 + 2 × 59 = 177 + 118 = 295.
        Assert.Equal(295.0, CDbl(main("TotalReturnValue")))
        Assert.Equal("INV-7", main("InvoiceNumber"))
        Dim det As DataTable = TestUtil.Rows("Select SlNo, Quantity, TotalCostPrice from PurchaseReturnTableDetail order by SlNo")
        Assert.Equal({"1 3 177", "2 2 118"}, det.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        ' 6 - 3 = 3 for item 1 and 6 - 2 = 4 for item 2.
        Assert.Equal({3.0, 4.0}, {Stock(1), Stock(2)})
        Assert.Equal("6 3 3 PUR-RET", LastMove(1))
        Assert.Equal(billno + 1, db.getBillnumber(4))
    End Sub

    <Fact>
    Public Sub SaleReturnTakesBackPartOfTwoLinesWithRefund()
        Dim billno As Integer = db.getBillnumber(5)
        Dim f = SaleReturn("1", "2")
        Dim main As DataRow = TestUtil.Rows("Select * from SaleReturnTableMain").Rows(0)
        Assert.Equal(FY() & "/SLR/" & Format(billno, "0000"), main("SaleRetMemoNumb"))
        ' 1 × 62.5 + 2 × 62.5 = 187.5. Unit price keeps the taxable 50, while the line total
        ' carries the tax.
        Assert.Equal(187.5, CDbl(main("TotalReturnAmount")))
        Assert.Equal("2026/SL/0001", main("CashMemoNumb"))
        Dim det As DataTable = TestUtil.Rows("Select SLno, Quantity, UnitPrice, TotalSalePrice from SaleReturnTableDetail order by SLno")
        Assert.Equal({"1 1 50 62.5", "2 2 50 125"}, det.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        ' Returned goods come back into stock: 6 + 1 = 7 and 6 + 2 = 8.
        Assert.Equal({7.0, 8.0}, {Stock(1), Stock(2)})
        Assert.Equal("6 2 8 SALE-RET", LastMove(2))
        Assert.Equal(billno + 1, db.getBillnumber(5))
    End Sub

    <Fact>
    Public Sub ReturnsRefuseMoreThanIsLeftOnTheLine()
        ' The first return of 5 is accepted and leaves 1 of item 1 in stock. The second asks for 6
        ' when only 10 - 5 = 5 are left, so it is refused.
        PurchaseReturn("5", "")
        PurchaseReturn("6", "")                   ' 10 bought, 5 already returned
        SaleReturn("0", "5")                      ' 4 sold
        Assert.Contains("Return Quantity of Sl No 1 is more than Purchased less Returned", TestUtil.Boxes)
        Assert.Contains("Return Quantity of Sl No 2 is more than Sold less Returned", TestUtil.Boxes)
        Assert.Equal("5", db.SelectData("Select Sum(Quantity) from PurchaseReturnTableDetail"))
        Assert.Equal("0", db.SelectData("Select count(*) from SaleReturnTableMain"))
        Assert.Equal({1.0, 6.0}, {Stock(1), Stock(2)})
    End Sub

    <Fact>
    Public Sub ReceiptByCashAndChequeLowersTheBillBalanceAndShowsInTheLedger()
        ' Two receipts against the same memo: 150 in cash, then 100 by cheque. The balance goes
        ' 400 → 250 → 150, and the second receipt takes number 0002 of counter 11.
        For Each pay In {"150", "100"}
            Dim f = TestUtil.Open(Of ReceiptFrm)()
            TestUtil.Type(f.cmbcashmemo, "2026/SL/0001" & vbCr)
            f.btnshow.PerformClick()
            f.txtamount.Text = pay
            If pay = "100" Then
                f.rdbtncheque.Checked = True
                f.txtchequeno.Text = "000123"
                f.txtbankname.Text = "SBI"
            End If
            f.btnsubmit.PerformClick()
        Next
        Assert.Contains("Receipt " & FY() & "/RC/0002 Saved Successfully. Balance 150.00", TestUtil.Boxes)
        Assert.Equal(3, db.getBillnumber(11))
        ' ReceiptID > 1 skips the seeded sale row. The new rows carry grand total 0 and only the
        ' part paid.
        Dim rows As DataTable = TestUtil.Rows("Select GrandtotalAmount, PaidAmount, BalanceAmount, AllPaid from ReceiptTable where ReceiptID > 1 order by ReceiptID")
        Assert.Equal({"0 150 250 False", "0 100 150 False"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        rows = TestUtil.Rows("Select ByWhat, ChequeNo, BankName from ReceiptDetailsTable order by ReceiptDetailsID")
        ' ByWhat 1 is cash, with empty cheque and bank fields; 2 is cheque.
        Assert.Equal({"1  ", "2 000123 SBI"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        Dim ledger = TestUtil.Open(Of SaleLedgerFrm)()
        ledger.rdbtndetail.Checked = True
        ledger.btnshow.PerformClick()
        ' Column 8 of the ledger lists paid amounts in order: 100 at the sale, then 150 and 100.
        ' Column 9 of the last row shows the 150 still owed.
        Assert.Equal({"100", "150", "100"}, ledger.Detailgrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(8).Value)))
        Assert.Equal("150", ledger.Detailgrid.Rows(2).Cells(9).Value)
    End Sub

    <Fact>
    Public Sub PaymentLowersTheInvoiceBalance()
        Dim f = TestUtil.Open(Of PaymentFrm)()
        TestUtil.Type(f.cmbinvoice, "INV-7" & vbCr)
        f.btnshow.PerformClick()
        ' The balance comes from the seeded payment row, 1180. Paying 1000 of it leaves 180.
        Assert.Equal("1180", f.txtbalance.Text)
        f.txtamount.Text = "1000"
        f.rdbtncheque.Checked = True
        f.txtchequeno.Text = "777"
        f.txtbankname.Text = "UCO"
        f.btnsubmit.PerformClick()
        Assert.Contains("Payment " & FY() & "/PY/0001 Saved Successfully. Balance 180.00", TestUtil.Boxes)
        Assert.Equal(2, db.getBillnumber(12))
        ' PaymentID 2, since the seeded row is 1.
        Dim row As DataRow = TestUtil.Rows("Select PurchaseID, InvoiceNumber, GrandtotalAmount, PaidAmount, BalanceAmount from PaymentTable where PaymentID = 2").Rows(0)
        Assert.Equal("1 INV-7 0 1000 180", String.Join(" ", row.ItemArray))
        Assert.Equal("2 1 INV-7 2 777 UCO", String.Join(" ", TestUtil.Rows("Select PaymentID, PurchaseID, InvoiceNumber, ByWhat, ChequeNo, BankName from PaymentDetailsTable").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub BalanceNeverFallsBelowZero()
        Dim r = TestUtil.Open(Of ReceiptFrm)()
        Dim p = TestUtil.Open(Of PaymentFrm)()
        ' The memo is picked from the drop-down list, while the invoice is typed and left with
        ' Tab. Both ways of choosing a bill are exercised.
        TestUtil.PickFromList(r.cmbcashmemo, "2026/SL/0001")
        TestUtil.Type(p.cmbinvoice, "INV-7" & vbTab)
        r.btnshow.PerformClick()
        p.btnshow.PerformClick()
        ' 400.01 is over the 400 balance and refused; 400 then clears it exactly. The payments do
        ' the same with 1181 against 1180.
        For Each amt In {"400.01", "400"}
            r.txtamount.Text = amt
            r.btnsubmit.PerformClick()
        Next
        For Each amt In {"1181", "1180"}
            p.txtamount.Text = amt
            p.btnsubmit.PerformClick()
        Next
        Assert.Equal(2, TestUtil.Boxes.Where(Function(b) b.StartsWith("Amount has to be more than 0 and not more than the Balance")).Count())
        Assert.Equal("0|True", db.SelectData("Select Min(BalanceAmount) from ReceiptTable") & "|" & TestUtil.Rows("Select AllPaid from ReceiptTable where ReceiptID = 2").Rows(0)(0).ToString)
        Assert.Equal("0", db.SelectData("Select Min(BalanceAmount) from PaymentTable"))
        ' Fully paid bills drop out of both combos.
        Assert.Equal(0, r.cmbcashmemo.Items.Count + p.cmbinvoice.Items.Count)
    End Sub
End Class
