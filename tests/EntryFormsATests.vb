' Purchase, damage, godown transfer, opening stock and cash book, each run through its form as
' MainFrm opens it.
Public Class EntryFormsATests
    Private ReadOnly db As New clsDB

    ''' <summary>
    ''' xUnit creates a new instance for each fact, so every test starts from FreshDb with godowns 1
    ''' and 2 and with products 1 (Salt) and 2 (Tea).
    ''' </summary>
    Public Sub New()
        TestUtil.FreshDb()
        db.insrtGodown(1, "Main Godown", "Road 1", "111")
        db.insrtGodown(2, "Shop Godown", "Road 2", "222")
        db.insrtProduct(1, 1, 1, 1, 1, "Grocery", "Tata", "Salt", "1kg", 5, -1, 1, "01-04-2026", "2501", 18)
        db.insrtProduct(2, 1, 1, 2, 1, "Grocery", "Tata", "Tea", "250g", 5, -1, 1, "01-04-2026", "0902", 12)
    End Sub

    ''' <summary>
    ''' Runs the control's OnLostFocus, so the form reacts as when a user moves out of the box after
    ''' typing into it.
    ''' </summary>
    Private Shared Sub Leave(ByVal c As Control)
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reads StockValue for one godown and ProductID. With no StockMain row for the pair, Rows(0)
    ''' throws and the test fails.
    ''' </summary>
    Private Shared Function Stock(ByVal godown As Integer, ByVal prod As Integer) As Double
        Return Val(TestUtil.Rows("Select StockValue from StockMain where GodownID=" & godown & " and ProductID=" & prod).Rows(0)(0).ToString())
    End Function

    ' Godown and product are picked from their lists and taken with Enter, as a user does.
    Private Shared Sub PurchaseLine(ByVal f As PurchaseEntryAdd, ByVal prod As String, ByVal qty As String, ByVal price As String, ByVal igst As String)
        TestUtil.PickFromList(f.cmbgodownid, "Main Godown") : TestUtil.Type(f.cmbgodownid, vbCr)
        TestUtil.PickFromList(f.cmbprodname, prod) : TestUtil.Type(f.cmbprodname, vbCr)
        f.txtmrp.Text = "200"
        f.txtqty.Text = qty
        f.txtunitprice.Text = price
        If igst <> "" Then f.cmbigstid.Text = igst : Leave(f.cmbigstid)
        f.btnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens a purchase form for one party and invoice with two lines: Tea, 5 at 100 with 12 typed
    ''' into the IGST box, then Salt, qty at 50. The caller decides whether to submit.
    ''' </summary>
    Private Function Purchase(ByVal party As String, ByVal invoice As String, ByVal qty As String) As PurchaseEntryAdd
        Dim f = TestUtil.Open(Of PurchaseEntryAdd)()
        f.cmbpartyid.Text = party : Leave(f.cmbpartyid)
        f.txtinvnumb.Text = invoice
        PurchaseLine(f, "Tea - 250g - Tata - Grocery", "5", "100", "12")
        PurchaseLine(f, "Salt - 1kg - Tata - Grocery", qty, "50", "")   ' IGST box left at 12: chkYNIGST is off, so a CGST/SGST line
        Return f
    End Function

    <Fact>
    Public Sub PurchaseWithNewPartyAndTwoLinesIsSaved()
        ' The invoice is left blank first, so the first submit is expected to be refused and to
        ' write nothing.
        Dim f = Purchase("Sharma Traders", "", "10")
        f.btnsubmit.PerformClick()
        Assert.Contains("Invoice number cannot be blank", TestUtil.Boxes)
        Assert.Equal(0, TestUtil.Rows("Select * from PurchaseTableMain").Rows.Count)

        f.txtinvnumb.Text = "INV-7"
        f.btnsubmit.PerformClick()
        Assert.Contains("Purchase Entry Saved Successfully", TestUtil.Boxes)
        Dim main = TestUtil.Rows("Select * from PurchaseTableMain").Rows(0)
        Assert.Equal("INV-7", main("InvoiceNumber"))
        Assert.Equal(1150.0, CDbl(main("TotalPurchaseValue")))   ' 500 + 12% IGST, 500 + 9% + 9%
        Dim lines = TestUtil.Rows("Select IGSTPerc, IGSTAmt, SGSTAmt, CGSTAmt, TotalCostPrice from PurchaseTableDetail order by SlNo")
        ' Tea line: 5 × 100 = 500, 12% IGST = 60, total 560. Salt line: 10 × 50 = 500, SGST and
        ' CGST of 45 each, total 590. Together they make 1150.
        Assert.Equal({12.0, 60.0, 0.0, 0.0, 560.0}, lines.Rows(0).ItemArray.Select(Function(v) CDbl(v)))
        Assert.Equal({0.0, 0.0, 45.0, 45.0, 590.0}, lines.Rows(1).ItemArray.Select(Function(v) CDbl(v)))
        Assert.Equal("Sharma Traders", TestUtil.Rows("Select PartyName from PurchasePartyMaster").Rows(0)(0))
        ' The whole purchase value, 1150, is expected as the balance still owed.
        Assert.Equal(1150.0, CDbl(TestUtil.Rows("Select BalanceAmount from PaymentTable").Rows(0)(0)))
        Assert.Equal(5.0, Stock(1, 2))
        Assert.Equal(10.0, Stock(1, 1))
        ' One StockTransaction row is expected per purchase line.
        Assert.Equal(2, TestUtil.Rows("Select * from StockTransaction").Rows.Count)
        ' After one saved purchase, the next number in the series passed as 2 is expected to be 2.
        Assert.Equal("2", db.getBillnumber(2).ToString())

        ' Wax is inserted with 0 where the other products have -1, after the form is already open.
        db.insrtProduct(3, 1, 1, 3, 1, "Grocery", "Tata", "Wax", "Tin", 5, 0, 1, "01-04-2026", "3405", 18)
        TestUtil.Type(f.cmbprodname, "Wax - Tin - Tata - Grocery" & vbCr) ' no longer active
        Assert.Contains("Product has to be taken from List", TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub SecondPurchaseAddsToStockAndSameInvoiceIsRefused()
        Purchase("Sharma Traders", "INV-7", "10").btnsubmit.PerformClick()
        Purchase("Sharma Traders", "INV-8", "4").btnsubmit.PerformClick()
        ' Salt in godown 1: 10 from INV-7 plus 4 from INV-8 gives 14.
        Assert.Equal(14.0, Stock(1, 1))
        Assert.Equal("PUR", TestUtil.Rows("Select TransactionTypeCode from StockTransaction order by StockTransactionID desc").Rows(0)(0))

        ' INV-8 again from the same party must be refused, leaving stock at 14 and two purchase
        ' headers.
        Purchase("Sharma Traders", "INV-8", "3").btnsubmit.PerformClick()
        Assert.Contains("This Purchase Entry Has already been made", TestUtil.Boxes)
        Assert.Equal(14.0, Stock(1, 1))
        Assert.Equal(2, TestUtil.Rows("Select * from PurchaseTableMain").Rows.Count)
    End Sub

    Private Shared Sub DamageLine(ByVal f As DamageItemAdd, ByVal prod As String, ByVal qty As String)
        TestUtil.PickFromList(f.cmbgodownid, "Main Godown") : TestUtil.Type(f.cmbgodownid, vbCr)
        TestUtil.PickFromList(f.cmbprodname, "Grocery - Tata - " & prod) : TestUtil.Type(f.cmbprodname, vbCr)
        f.txtquanity.Text = qty
        f.txtnaration.Text = "Wet"
        f.btnadd.PerformClick()
    End Sub

    <Fact>
    Public Sub DamageOfTwoLinesIsRecordedAndLowersStock()
        Purchase("Sharma Traders", "INV-7", "10").btnsubmit.PerformClick()
        Dim f = TestUtil.Open(Of DamageItemAdd)()
        ' A blank quantity is refused and nothing reaches the grid.
        DamageLine(f, "Salt - 1kg", "")
        Assert.Contains("Quantity cannot be blank", TestUtil.Boxes)
        Assert.Equal(0, f.DataGridView.Rows.Count)
        DamageLine(f, "Salt - 1kg", "3")
        DamageLine(f, "Tea - 250g", "2")
        f.btnsubmit.PerformClick()
        Assert.Contains("DMG Entry Saved Successfully", TestUtil.Boxes)
        Assert.Equal(1, TestUtil.Rows("Select * from DamageTableMain").Rows.Count)
        Assert.Equal(2, TestUtil.Rows("Select * from DamageTableDetail").Rows.Count)
        ' Salt 10 − 3 = 7 and Tea 5 − 2 = 3 in godown 1.
        Assert.Equal(7.0, Stock(1, 1))
        Assert.Equal(3.0, Stock(1, 2))
        Assert.Equal(2, TestUtil.Rows("Select * from StockTransaction where TransactionTypeCode='DMG'").Rows.Count)
        Assert.Equal("2", db.getBillnumber(3).ToString())

        ' When a later line can't be booked, the lines before it give their stock back.
        db.SelectData("CREATE TRIGGER held BEFORE INSERT ON StockTransaction WHEN NEW.ProductID = 2 BEGIN SELECT RAISE(ABORT, 'held'); END")
        DamageLine(f, "Salt - 1kg", "1")
        DamageLine(f, "Tea - 250g", "1")
        f.btnsubmit.PerformClick()
        Assert.Contains("Error while inserting Damage Entry. Try Again", TestUtil.Boxes)
        ' Salt is back at 7, and the DMG and header counts stay at 2 and 1.
        Assert.Equal(7.0, Stock(1, 1))
        Assert.Equal(2, TestUtil.Rows("Select * from StockTransaction where TransactionTypeCode='DMG'").Rows.Count)
        Assert.Equal(1, TestUtil.Rows("Select * from DamageTableMain").Rows.Count)
    End Sub

    <Fact>
    Public Sub DamageOfProductWithoutStockIsRefused()
        Dim f = TestUtil.Open(Of DamageItemAdd)()
        TestUtil.PickFromList(f.cmbgodownid, "Main Godown") : TestUtil.Type(f.cmbgodownid, vbCr)
        ' "Sugar" matches no product in the list, so Add must refuse it.
        TestUtil.Type(f.cmbprodname, "Sugar" & vbCr) ' not in the list
        f.txtquanity.Text = "3"
        f.btnadd.PerformClick()
        Assert.Contains("Product has to be taken from List", TestUtil.Boxes)
        DamageLine(f, "Salt - 1kg", "3")
        ' Salt is picked properly but still refused, since this test has made no purchase or
        ' opening stock for godown 1.
        Assert.Contains("Initial Stock Not Inserted. Cannot Add this product for Damage", TestUtil.Boxes)
        Assert.Equal(0, f.DataGridView.Rows.Count)
    End Sub

    ''' <summary>
    ''' Moves stock from Main to Shop by ticking the first listed row (column 3) and setting its
    ''' quantity (column 4) before submitting. The form is returned so a test can submit again.
    ''' </summary>
    Private Shared Function Transfer(ByVal qty As String) As GodownTransfer
        Dim f = TestUtil.Open(Of GodownTransfer)()
        TestUtil.PickFromList(f.cmbgodownid, "Main Godown") : TestUtil.Type(f.cmbgodownid, vbCr)
        ' The To godown is typed and left with Tab, whereas From is picked from its list.
        TestUtil.Type(f.cmbtrnsgodownid, "Shop Godown" & vbTab)
        f.btnshow.PerformClick()
        f.DataGridView.Rows(0).Cells(3).Value = True
        f.DataGridView.Rows(0).Cells(4).Value = qty
        f.btnsubmit.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub TransferMovesStockBetweenGodowns()
        Purchase("Sharma Traders", "INV-7", "10").btnsubmit.PerformClick()
        Dim f = TestUtil.Open(Of GodownTransfer)()
        ' The focus leaving the window (as another window's does after a form opens) leaves no godown; a
        ' click into To's text or on its arrow with From empty shows one box and leaves To unheld, and a
        ' click back into From lets one be chosen.
        TestUtil.Boxes.Clear()
        f.cmbgodownid.Focus() : TestUtil.Send(f.cmbgodownid, &H8, 0)
        Assert.Empty(TestUtil.Boxes)
        ' Gets ComboBox's non-public textbox_ctrl field by reflection, so a click can land in the
        ' inner text box. If the field is absent, GetField returns Nothing and GetValue throws.
        Dim text = Function(c As ComboBox) CType(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c), Control)
        TestUtil.Click(text(f.cmbtrnsgodownid))
        Assert.Equal({"From Godown Name Not selected"}, TestUtil.Boxes)
        TestUtil.Click(f.cmbtrnsgodownid)
        ' The arrow click adds a second box, because From is still empty.
        Assert.Equal(2, TestUtil.Boxes.Count)
        Assert.False(f.cmbtrnsgodownid.Capture)
        TestUtil.Click(text(f.cmbgodownid)) : TestUtil.Type(f.cmbgodownid, "Main Godown" & vbTab)
        ' Choosing From adds no box; the count stays at 2.
        Assert.Equal(2, TestUtil.Boxes.Count)
        f.btnshow.PerformClick()
        ' Show without a To godown is refused, and the grid stays empty.
        Assert.Contains("The To Godown Name not selected", TestUtil.Boxes)
        Assert.Equal(0, f.DataGridView.Rows.Count)

        Transfer("4")
        Assert.Contains("Products Transfer Successfull", TestUtil.Boxes)
        Assert.Equal(6.0, Stock(1, 1))   ' row 0 is Salt: 10 - 4
        ' Shop godown receives the 4 that left Main.
        Assert.Equal(4.0, Stock(2, 1))
        Assert.Equal(1, TestUtil.Rows("Select * from TransferTableDetail").Rows.Count)
        Assert.Equal("2", db.getBillnumber(10).ToString())
    End Sub

    <Fact>
    Public Sub TransferOverStockIsRefusedAndEmptySubmitBooksNothing()
        Purchase("Sharma Traders", "INV-7", "10").btnsubmit.PerformClick()
        ' 11 against a stock of 10 is refused, and Main keeps 10.
        Transfer("11")
        Assert.Contains("Transfered Quanity is more than stock value for Sl No.: 1", TestUtil.Boxes)
        Assert.Equal(10.0, Stock(1, 1))

        Dim f = Transfer("1")
        ' Submitting the same form again after a success must book nothing: the bill number stays
        ' 2 and only one success box appears.
        f.btnsubmit.PerformClick()
        Assert.Equal("2", db.getBillnumber(10).ToString())
        Assert.Equal(1, TestUtil.Boxes.FindAll(Function(b) b = "Products Transfer Successfull").Count)

        ' A ticked row whose quantity is blanked moves nothing, and is booked whole.
        Transfer("")
        ' Main 10 − 1 = 9 and Shop 1, unchanged by the blank transfer. The detail table now holds
        ' the "1" row and the blank row.
        Assert.Equal(9.0, Stock(1, 1))
        Assert.Equal(1.0, Stock(2, 1))
        Assert.Equal(2, TestUtil.Rows("Select * from TransferTableDetail").Rows.Count)
    End Sub

    <Fact>
    Public Sub OpeningStockIsEnteredWithZeroForBlankRows()
        Dim f = TestUtil.Open(Of OpeningStock)()
        Assert.Equal(4, f.DataGridView.Rows.Count)   ' 2 godowns x 2 products
        ' Column 12 holds the opening quantity. Rows 0 and 1 get 25 and 8, and the other two are
        ' left blank.
        f.DataGridView.Rows(0).Cells(12).Value = "25"
        f.DataGridView.Rows(1).Cells(12).Value = "8"
        TestUtil.Answer(DialogResult.OK, DialogResult.No, DialogResult.OK)
        f.btnsubmit.PerformClick()
        Assert.Contains("Fill Op. Stock for Sl. No. 1", TestUtil.Boxes)
        ' The first submit must store nothing.
        Assert.Equal(0, TestUtil.Rows("Select * from StockMain").Rows.Count)

        f.btnsubmit.PerformClick()
        Assert.Contains("Initial Stock Updated Successfully", TestUtil.Boxes)
        Assert.Equal(25.0, Stock(1, 1))
        Assert.Equal(8.0, Stock(1, 2))
        ' A blank row is stored as 0: Shop godown, Salt.
        Assert.Equal(0.0, Stock(2, 1))
        ' All four rows are expected as INI transactions, blank ones included.
        Assert.Equal(4, TestUtil.Rows("Select * from StockTransaction where TransactionTypeCode='INI'").Rows.Count)
    End Sub

    <Fact>
    Public Sub OpeningStockIsLockedOnceStockHasMoved()
        Purchase("Sharma Traders", "INV-7", "10").btnsubmit.PerformClick()
        Purchase("Sharma Traders", "INV-8", "4").btnsubmit.PerformClick()
        Dim f = TestUtil.Open(Of OpeningStock)()
        ' Once purchases have moved stock, the opening cell is read-only. Submitting then changes
        ' neither 14 nor 0.
        Assert.True(f.DataGridView.Rows(0).Cells(12).ReadOnly)
        f.btnsubmit.PerformClick()
        Assert.Equal(14.0, Stock(1, 1))
        Assert.Equal(0.0, Stock(2, 1))
    End Sub

    ''' <summary>
    ''' Adds one voucher: a receipt or a payment on the named ledger, with the given amount.
    ''' </summary>
    Private Shared Sub Voucher(ByVal f As CashBookEntry, ByVal receipt As Boolean, ByVal ledger As String, ByVal amount As String)
        If receipt Then f.rdbtnreceipt.Checked = True Else f.rdbtnpayment.Checked = True
        f.cmbledgerid.Text = ledger
        f.txtamount.Text = amount
        f.txtnaration.Text = "Voucher"
        f.btnadd.PerformClick()
    End Sub

    <Fact>
    Public Sub CashReceiptAndPaymentKeepTheDaysBalance()
        Dim f = TestUtil.Open(Of CashBookEntry)()
        Voucher(f, True, "Sales Counter", "")
        Assert.Contains("Amount cannot be blank", TestUtil.Boxes)
        Voucher(f, True, "Sales Counter", "1000")
        Voucher(f, False, "Rent", "400")
        Assert.Equal(2, TestUtil.Boxes.FindAll(Function(b) b = "Cash Voucher Generated Successfully").Count)
        ' Receipts 1000 minus payments 400 gives a closing balance of 600. The debit box holds the
        ' receipts and the credit box the payments.
        Assert.Equal(600.0, Val(f.txtclosingbal.Text))
        Assert.Equal(1000.0, Val(f.txtdbtamt.Text))
        Assert.Equal(400.0, Val(f.txtcrdamt.Text))
        Assert.Equal(2, f.DataGridView.Rows.Count)
        Assert.Equal(600.0, CDbl(TestUtil.Rows("Select CashinHand from DailyCashEntryMain").Rows(0)(0)))
        ' Two LedgerMaster rows are expected, one for each ledger name used.
        Assert.Equal(2, TestUtil.Rows("Select * from LedgerMaster").Rows.Count)
        ' After two vouchers, the next number in the series passed as 6 is expected to be 3.
        Assert.Equal("3", db.getBillnumber(6).ToString())

        ' A voucher that can't be written leaves the day's cash as it was, and says so.
        db.SelectData("ALTER TABLE DailyCashTransaction RENAME TO DailyCashTransactionGone")
        Voucher(f, False, "Rent", "100")
        Assert.Contains("Error Generating Cash Voucher", TestUtil.Boxes)
        Assert.Equal(600.0, CDbl(TestUtil.Rows("Select CashinHand from DailyCashEntryMain").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PaymentBeyondCashInHandIsRefused()
        Dim f = TestUtil.Open(Of CashBookEntry)()
        Voucher(f, True, "Sales Counter", "100")
        Voucher(f, False, "Rent", "150")
        Assert.Contains("Not Enough Cash to Pass this Voucher", TestUtil.Boxes)
        ' Only the 100 receipt is stored, and the balance stays 100.
        Assert.Equal(1, TestUtil.Rows("Select * from DailyCashTransaction").Rows.Count)
        Assert.Equal(100.0, Val(f.txtclosingbal.Text))
    End Sub

    <Fact>
    Public Sub EditedVoucherIsUpdatedAndTheNextOneAdded()
        Dim f = TestUtil.Open(Of CashBookEntry)()
        Voucher(f, True, "Sales Counter", "1000")
        ' Clicking cell 12 of row 0 picks that voucher, so the next Add is expected to update it
        ' rather than add a row.
        f.DataGridView.CurrentCell = f.DataGridView.Rows(0).Cells(12)
        Raise(f.DataGridView, "OnCellClick", New DataGridViewCellEventArgs(12, 0))
        f.txtamount.Text = "900"
        f.btnadd.PerformClick()
        Assert.Contains("Cash Updated Successfully", TestUtil.Boxes)
        Voucher(f, True, "Sales Counter", "50")
        ' 900 from the edit plus 50 from the new receipt gives a closing balance of 950.
        Assert.Equal({900.0, 50.0}, TestUtil.Rows("Select Amount from DailyCashTransaction order by DailyCashTransid").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
        Assert.Equal(950.0, Val(f.txtclosingbal.Text))

        ' An update that fails puts the day's cash back as it was.
        db.SelectData("CREATE TRIGGER held BEFORE UPDATE ON DailyCashTransaction BEGIN SELECT RAISE(ABORT, 'held'); END")
        f.DataGridView.CurrentCell = f.DataGridView.Rows(1).Cells(12)
        Raise(f.DataGridView, "OnCellClick", New DataGridViewCellEventArgs(12, 1))
        f.txtamount.Text = "70"
        f.btnadd.PerformClick()
        Assert.Contains("Error Updating Cash", TestUtil.Boxes)
        Assert.Equal(950.0, CDbl(TestUtil.Rows("Select CashinHand from DailyCashEntryMain").Rows(0)(0)))
    End Sub

    ' Switching a voucher between receipt and payment moves the day's cash by the old and the new amount.
    <Fact>
    Public Sub VoucherSwitchedBetweenReceiptAndPaymentKeepsTheDaysCash()
        ' Opening cash of 7500.5 is stored before the form opens.
        db.instcshmas(1, 1, 7500.5, "01-04-2026", 1, "01-04-2026")
        Dim f = TestUtil.Open(Of CashBookEntry)()
        Voucher(f, True, "Sales Counter", "1200")
        Voucher(f, False, "Rent", "500")
        ' Cash so far: 7500.5 + 1200 − 500 + 100 = 8300.5.
        Voucher(f, True, "Sales Counter", "100")
        ' Row 2 is the 100 receipt. Made a 150 payment: 8300.5 − 100 − 150 = 8050.5. Then made a
        ' 120 receipt: 8050.5 + 150 + 120 = 8320.5.
        For Each edit In {(receipt:=False, amount:="150", cash:="8050.50"), (receipt:=True, amount:="120", cash:="8320.50")}
            f.DataGridView.CurrentCell = f.DataGridView.Rows(2).Cells(12)
            Raise(f.DataGridView, "OnCellClick", New DataGridViewCellEventArgs(12, 2))
            Voucher(f, edit.receipt, "Sales Counter", edit.amount)
            ' The text is compared exactly, so the balance must show two decimals, as in
            ' "8050.50".
            Assert.Equal(edit.cash, f.txtclosingbal.Text)
            Assert.Equal(Val(edit.cash), CDbl(TestUtil.Rows("Select CashinHand from DailyCashEntryMain").Rows(0)(0)))
        Next
    End Sub
End Class
