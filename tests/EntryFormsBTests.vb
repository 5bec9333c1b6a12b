' Sale add/cancel, challan add/cancel and sale from challan, driven through the forms as MainFrm
' opens them. Stock: godown MAIN with SOAP (18% GST) 10 and OIL (5% GST) 20.
Public Class EntryFormsBTests
    ''' <summary>
    ''' The helper that the tests use to insert rows directly and to read the bill number counters.
    ''' </summary>
    Private ReadOnly db As New clsDB
    Const Soap As String = "SOAP - BAR - ACME - HOME"
    Const Oil As String = "OIL - LITRE - ACME - HOME"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts from a fresh database holding
    ''' one godown and two products with opening stock of 10 and 20, each with its StockMain row and
    ''' its INI transaction.
    ''' </summary>
    Public Sub New()
        TestUtil.FreshDb()
        db.insrtGodown(1, "MAIN", "Road 1", "111")
        ' The last argument is the GST percent from the class comment. SOAP and OIL differ only in
        ' their ids, names, code and this percent.
        db.insrtProduct(1, 1, 1, 1, 1, "HOME", "ACME", "SOAP", "BAR", 0, -1, 1, "01-12-2026", "3401", 18)
        db.insrtProduct(2, 1, 1, 2, 1, "HOME", "ACME", "OIL", "LITRE", 0, -1, 1, "01-12-2026", "1509", 5)
        db.insrtstockmain(1, 1, 1, 1, 1, 1, 1, "01-12-2026", 10)
        db.insrtstocktransact(1, 1, 1, 1, 1, 1, 1, "01-12-2026", 0, 10, 10, "INI")
        db.insrtstockmain(2, 1, 1, 1, 1, 2, 1, "01-12-2026", 20)
        db.insrtstocktransact(2, 1, 1, 1, 1, 2, 1, "01-12-2026", 0, 20, 20, "INI")
    End Sub

    ' The user leaves a field (LostFocus) or presses a key in it (KeyDown).
    Private Shared Sub Leave(ByVal c As Control)
        ' Passes the name of the control's protected OnLostFocus method to Raise, so the form's
        ' handlers run as if focus had left the field.
        Raise(c, "OnLostFocus", EventArgs.Empty)
    End Sub
    Private Shared Sub Key(ByVal c As Control, ByVal k As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    ''' <summary>
    ''' Reads the first StockMain row for the product, so each product is expected to have one row
    ''' there. Val turns the stored value into a Double for comparison.
    ''' </summary>
    Private Shared Function Stock(ByVal prod As Integer) As Double
        Return Val(TestUtil.Rows("Select StockValue from StockMain where ProductID=" & prod).Rows(0)(0))
    End Function

    ' The godown shows MAIN: Enter takes it; the product is typed, and Enter takes it too.
    Private Shared Sub SaleLine(ByVal f As SaleEntryAdd, ByVal prod As String, ByVal mrp As String, ByVal qty As String)
        ' Enter in the godown box takes the godown it already shows. Enter in the product box
        ' takes the typed name only if it matches the form's list.
        TestUtil.Type(f.cmbgodownid, vbCr)
        TestUtil.Type(f.cmbprodname, prod & vbCr)
        f.txtmrp.Text = mrp
        f.txtqty.Text = qty
        ' Enter in the quantity box adds the line to the grid.
        Key(f.txtqty, Keys.Enter)
    End Sub

    ' The sale form with a new party and the lines SOAP 2 at MRP 118 and OIL 3 at MRP 105.
    Private Shared Function SaleForm() As SaleEntryAdd
        ' SOAP 2 × 118 = 236 and OIL 3 × 105 = 315, so the payable amount is 551.
        Dim f = TestUtil.Open(Of SaleEntryAdd)()
        f.cmbpartyid.Text = "RAMESH TRADERS"
        ' Leaving the party box after typing a name not on the list is how a new party is entered.
        ' The party is saved with the sale.
        Leave(f.cmbpartyid)
        f.txtpartyaddress.Text = "Park Street"
        SaleLine(f, Soap, "118", "2")
        SaleLine(f, Oil, "105", "3")
        Return f
    End Function

    <Fact>
    Public Sub SaleAdd_CashSaleOfTwoLines_SavedStockDownAndBillPreviewed()
        Dim f = SaleForm()
        Assert.Equal(2, f.DataGridView.Rows.Count)
        ' Paying exactly 551 leaves a balance of 0. Calculate formats the payable amount with two
        ' decimals.
        f.txtamountpaid.Text = "551"
        f.btncalculate.PerformClick()
        Assert.Equal("551.00", f.txtpayableamt.Text)
        Dim pages As Integer = 0
        AddHandler f.Pdcreport.PrintPage, Sub() pages += 1
        ' The two answers are used in order: one closes the saved message, the other accepts the
        ' printer box so the bill is printed.
        TestUtil.Answer(DialogResult.OK, DialogResult.OK) ' the saved message, then the printer box
        f.btnsubmit.PerformClick()
        Dim main = TestUtil.Rows("Select * from SaleTableMain")
        Assert.Equal(1, main.Rows.Count)
        Assert.Equal(551.0, CDbl(main.Rows(0)("GrandtotalAmount")))
        Assert.Equal(0.0, CDbl(main.Rows(0)("BalanceAmount")))
        Assert.Equal(2, TestUtil.Rows("Select * from SaleTableDetail").Rows.Count)
        Assert.Equal("RAMESH TRADERS", TestUtil.Rows("Select PartyName from SellerPartyMaster").Rows(0)(0))
        Assert.Equal(551.0, CDbl(TestUtil.Rows("Select PaidAmount from ReceiptTable").Rows(0)(0)))
        ' Stock falls by the quantities sold: 10 − 2 = 8 and 20 − 3 = 17.
        Assert.Equal(8.0, Stock(1))
        Assert.Equal(17.0, Stock(2))
        ' The bill number counter stands at 2 once one sale is saved.
        Assert.Equal("2", db.getBillnumber(1))
        Assert.Contains("PrintPreviewDialog", TestUtil.Boxes)
        Assert.True(pages >= 2) ' the original and the duplicate copy
    End Sub

    ' One line prints the original and the duplicate with no blank page between; 40 lines take two
    ' pages a copy, the original's second page carrying on from line 32.
    <Fact>
    Public Sub SaleAdd_BillPrintsEachCopyWhole()
        Dim f = TestUtil.Open(Of SaleEntryAdd)()
        f.cmbpartyid.Text = "RAMESH TRADERS"
        Leave(f.cmbpartyid)
        f.txtpartyaddress.Text = "Park Street"
        SaleLine(f, Soap, "118", "2")
        f.txtamountpaid.Text = "236"
        Dim pages As Integer = 0, drawn As Boolean = False
        ' Pages are counted only until the first EndPrint, so pages drawn again later by the
        ' preview do not inflate the count.
        AddHandler f.Pdcreport.EndPrint, Sub() drawn = True
        AddHandler f.Pdcreport.PrintPage, Sub() If Not drawn Then pages += 1
        TestUtil.Answer(DialogResult.OK, DialogResult.OK)
        f.btnsubmit.PerformClick()
        ' One line gives one page for the original and one for the duplicate.
        Assert.Equal(2, pages)
        ' The print grid is refilled directly with 40 rows of 11 cells each, so the page break is
        ' tested without entering 40 sale lines.
        f.PrintSalegrid.Rows.Clear()
        For i = 1 To 40
            f.PrintSalegrid.Rows.Add(i, "SOAP BAR", "3401", "1", "100", "100", "9", "9", "9", "9", "118")
        Next
        pages = 0 : drawn = False
        ' A PreviewPrintController renders the pages in memory, so Print raises PrintPage without
        ' a real printer.
        f.Pdcreport.PrintController = New Drawing.Printing.PreviewPrintController()
        f.Pdcreport.Print()
        ' 40 lines take two pages for each of the two copies, so 4 pages are printed.
        Assert.Equal(4, pages)
    End Sub

    ' An IGST line: the tax is taken out of the MRP by the IGST percent, not added on top of it.
    <Fact>
    Public Sub SaleAdd_IGSTLine_TotalIsTheMrpTimesQuantity()
        Dim f = TestUtil.Open(Of SaleEntryAdd)()
        TestUtil.Type(f.cmbgodownid, vbCr)
        TestUtil.Type(f.cmbprodname, Soap & vbCr)
        ' Taking the tax out of the MRP works like this: 118 × 2 = 236 is the line total, and the
        ' tax within it is 236 × 18 / 118 = 36. Cell 5 holds the total and cell 20 holds the tax.
        f.cmbigstid.Text = "18"
        Leave(f.cmbigstid)
        f.txtmrp.Text = "118"
        f.txtqty.Text = "2"
        Key(f.txtqty, Keys.Enter)
        Assert.Equal("236|36", f.DataGridView.Rows(0).Cells(5).Value & "|" & f.DataGridView.Rows(0).Cells(20).Value)
        Assert.Equal("236.00", f.txtsaletotalvalue.Text)
    End Sub

    ' A sale of SOAP 2 and OIL 3 (payable 551) with the amount paid given; the bill print is cancelled.
    Private Shared Sub Sale(ByVal paid As String)
        Dim f = SaleForm()
        f.txtamountpaid.Text = paid
        ' No answers are queued, so the print box that follows a saved sale is cancelled.
        f.btnsubmit.PerformClick()
    End Sub

    <Fact>
    Public Sub SaleAdd_LineOverStockAndBillWithoutParty_Refused()
        ' WAX is inserted with 0 where SOAP and OIL have −1, and the form then treats it as not on
        ' its list.
        db.insrtProduct(3, 1, 1, 3, 1, "HOME", "ACME", "WAX", "TIN", 0, 0, 1, "01-12-2026", "3405", 18)
        Dim f = TestUtil.Open(Of SaleEntryAdd)()
        ' A quantity of 11 is more than the 10 in stock, so the line is refused and the grid stays
        ' empty.
        SaleLine(f, Soap, "118", "11")
        Assert.Contains("Not Enough Stock to Add.", TestUtil.Boxes)
        Assert.Equal(0, f.DataGridView.Rows.Count)
        TestUtil.Boxes.Clear()
        SaleLine(f, "WAX - TIN - ACME - HOME", "50", "1") ' a product no longer active
        Assert.Contains("Product has to be taken from List", TestUtil.Boxes)
        Assert.Equal(0, f.DataGridView.Rows.Count)
        ' A quantity equal to the whole stock of 10 is accepted. The submit is refused only
        ' because no party was given, so nothing is saved and the stock stays at 10.
        SaleLine(f, Soap, "118", "10")
        f.btnsubmit.PerformClick()
        Assert.Contains("Sale Party Cannot be Blank", TestUtil.Boxes)
        Assert.Equal(0, TestUtil.Rows("Select * from SaleTableMain").Rows.Count)
        Assert.Equal(10.0, Stock(1))
    End Sub

    <Fact>
    Public Sub SaleAdd_CreditSale_KeepsBalanceAndRefusesOverpayment()
        ' Paying 600 is more than the 551 payable, so nothing is saved.
        Sale("600")
        Assert.Contains("Paid Amount cannot be more than Payable Amount", TestUtil.Boxes)
        Assert.Equal(0, TestUtil.Rows("Select * from SaleTableMain").Rows.Count)
        ' Paying 500 on a bill of 551 leaves 51 owing. The receipt's AllPaid is false, and one
        ' receipt detail row is written.
        Sale("500")
        Dim r = TestUtil.Rows("Select GrandtotalAmount, PaidAmount, BalanceAmount, AllPaid from ReceiptTable").Rows(0)
        Assert.Equal({551.0, 500.0, 51.0}, {CDbl(r(0)), CDbl(r(1)), CDbl(r(2))})
        Assert.False(CBool(r(3)))
        Assert.Equal(51.0, CDbl(TestUtil.Rows("Select BalanceAmount from SaleTableMain").Rows(0)(0)))
        Assert.Equal(1, TestUtil.Rows("Select * from ReceiptDetailsTable").Rows.Count)
    End Sub

    <Fact>
    Public Sub SaleCancel_StockBackSaleAndReceiptsGone()
        Sale("551")
        Dim f = TestUtil.Open(Of SaleEntryCanceled)()
        ' Index 0 picks the only sale saved.
        f.cmbsaleid.SelectedIndex = 0
        f.btnshow.PerformClick()
        Assert.Equal(2, f.DataGridView.Rows.Count)
        f.btnsubmit.PerformClick()
        Assert.Contains("Cancelation Remarks is Mandatory", TestUtil.Boxes)
        ' The cancel still works without pressing SHOW again.
        f.cmbsaleid.SelectedIndex = 0 ' picked again, this time without SHOW
        f.txtcancelremarks.Text = "Wrong party"
        f.btnsubmit.PerformClick()
        Assert.Contains("Sale Cancelled Successfully", TestUtil.Boxes)
        ' The cancelled sale leaves the list, so the box is empty.
        Assert.Equal("", f.cmbsaleid.Text)
        f.txtcancelremarks.Text = "Wrong party" ' DELETE again, with no sale left to pick
        f.btnsubmit.PerformClick()
        ' With nothing picked, the last message is the refusal to proceed.
        Assert.Equal("Sale Number Not Selected", TestUtil.Boxes.Last())
        Assert.Equal(1, TestUtil.Rows("Select * from CancelledRecords").Rows.Count)
        Assert.Equal("Sale", TestUtil.Rows("Select CancelType from CancelledRecords where WhatCancelled=2").Rows(0)(0))
        ' Cancelling returns the sold quantities, so the stock is back at 10 and 20.
        Assert.Equal(10.0, Stock(1))
        Assert.Equal(20.0, Stock(2))
        ' The sale, its lines, its receipt and the receipt detail are all deleted, and only the
        ' CancelledRecords row remains.
        For Each tbl In {"SaleTableMain", "SaleTableDetail", "ReceiptTable", "ReceiptDetailsTable"}
            Assert.Equal(0, TestUtil.Rows("Select * from " & tbl).Rows.Count)
        Next
    End Sub

    ' A challan of SOAP 2 and OIL 3 for party name given: the party is typed and left with Tab, the
    ' godown typed and taken with Enter, the product typed and left with Tab.
    Private Shared Function Challan(ByVal party As String) As ChallanEntryCreate
        Dim f = TestUtil.Open(Of ChallanEntryCreate)()
        ' Tab leaves the party box, which is how a typed party is taken. An empty name gives the
        ' blank-party refusal on submit.
        TestUtil.Type(f.cmbpartyid, party & vbTab)
        For Each pq In {({Soap, "2"}), ({Oil, "3"})}
            TestUtil.Type(f.cmbgodownid, "MAIN" & vbCr)
            TestUtil.Type(f.cmbprodname, pq(0) & vbTab)
            f.txtqty.Text = pq(1)
            ' Each product line is added to the grid before the next one is entered. The challan
            ' is submitted once, after both lines are added.
            f.btnAdd.PerformClick()
        Next
        f.btnsubmit.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ChallanAdd_TwoLines_StockDown_AndPartyChecked()
        Dim f = Challan("")
        Assert.Contains("Sale Party Cannot be Blank", TestUtil.Boxes)
        Assert.DoesNotContain("You Do Not Have the Requisite Permission", TestUtil.Boxes)
        ' A refused challan keeps the form open, so it can be corrected.
        Assert.False(f.IsDisposed)
        Assert.Equal(0, TestUtil.Rows("Select * from ChallanTableMain").Rows.Count)
        f = Challan("SURESH STORES")
        Assert.Contains("Challan Entry Saved Successfully", TestUtil.Boxes)
        ' A new challan has YNSaleCreated = 0 until a sale is made from it.
        Assert.Equal(1, TestUtil.Rows("Select * from ChallanTableMain where YNSaleCreated=0").Rows.Count)
        Assert.Equal(2, TestUtil.Rows("Select * from ChallanTableDetail").Rows.Count)
        ' A challan takes stock down like a sale does: 10 − 2 = 8 and 20 − 3 = 17.
        Assert.Equal(8.0, Stock(1))
        Assert.Equal(17.0, Stock(2))
        Assert.Equal("2", db.getBillnumber(8))

        db.insrtProduct(3, 1, 1, 3, 1, "HOME", "ACME", "WAX", "TIN", 0, 0, 1, "01-12-2026", "3405", 18)
        ' The challan form refuses an inactive product in the same way the sale form does.
        TestUtil.Type(f.cmbprodname, "WAX - TIN - ACME - HOME" & vbTab) ' no longer active
        Assert.Contains("Product has to be taken from List", TestUtil.Boxes)
    End Sub

    ' LAMP of another company has SOAP's group, product and item ids.
    Private Sub Lamp()
        ' LAMP is inserted after the challan, so the cancel and convert forms are expected to name
        ' the line SOAP BAR even though LAMP shares SOAP's ids.
        db.insrtProduct(3, 1, 2, 1, 1, "HOME", "BRITE", "LAMP", "LED", 0, -1, 1, "01-12-2026", "8539", 12)
    End Sub

    <Fact>
    Public Sub ChallanCancel_CtrlS_NeedsRemarks_StockBackChallanGone()
        Challan("SURESH STORES")
        Lamp()
        Dim f = TestUtil.Open(Of ChallanCancel)()
        f.cmbsaleid.SelectedIndex = 0
        f.btnshow.PerformClick()
        Assert.Equal("SOAP BAR", f.DataGridView.Rows(0).Cells(1).Value)
        f.SUBMITCRTLSToolStripMenuItem.PerformClick()
        Assert.Contains("Cancelation Remarks is Mandatory", TestUtil.Boxes)
        Assert.Equal(8.0, Stock(1))
        f.cmbsaleid.SelectedIndex = 0 ' picked again, this time without SHOW, and Ctrl+S pressed in it
        ' ChrW(19) is the character that Ctrl+S produces, typed into the challan box.
        TestUtil.Type(f.cmbsaleid, ChrW(19))
        f.txtcancelremarks.Text = "Not sent"
        f.SUBMITCRTLSToolStripMenuItem.PerformClick()
        Assert.Contains("Challan Cancelled Successfully", TestUtil.Boxes)
        Assert.Equal("", f.cmbsaleid.Text) ' the list is empty now, and so is the box
        f.txtcancelremarks.Text = "Not sent" ' DELETE again, with no challan left to pick
        f.btnsubmit.PerformClick()
        ' With no challan left, DELETE is refused and the form asks for a pick from the list.
        Assert.Equal("Select Order from List", TestUtil.Boxes.Last())
        ' The cancelled challan's quantities go back to stock.
        Assert.Equal(10.0, Stock(1))
        Assert.Equal(20.0, Stock(2))
        Assert.Equal(0, TestUtil.Rows("Select * from ChallanTableMain").Rows.Count)
        ' The consignor details are removed along with the challan.
        Assert.Equal(0, TestUtil.Rows("Select * from ChallanTableConsignorDetails").Rows.Count)
        Assert.Equal(1, TestUtil.Rows("Select * from CancelledRecords where WhatCancelled=1").Rows.Count)
    End Sub

    <Fact>
    Public Sub CreateSaleFromChallan_PricedLinesSaved_ChallanConverted()
        Challan("SURESH STORES")
        Lamp()
        Dim f = TestUtil.Open(Of CreateSale_Challan)()
        f.cmbsaleid.SelectedIndex = 0
        f.btnshow.PerformClick()
        Assert.Equal("SOAP BAR", f.DataGridView.Rows(0).Cells(2).Value)
        f.btnsubmit.PerformClick()
        ' The refusal names the first line's product, which is read from grid cell 2.
        Assert.Contains("Unit Price not entered for " & f.DataGridView.Rows(0).Cells(2).Value, TestUtil.Boxes)
        ' Cell 4 holds the unit price. Calculate then gives 2 × 118 + 3 × 105 = 551, so paying 551
        ' leaves a balance of 0.00.
        f.DataGridView.Rows(0).Cells(4).Value = "118"
        f.DataGridView.Rows(1).Cells(4).Value = "105"
        f.btncalculate.PerformClick()
        f.txtamountpaid.Text = "551"
        Assert.Equal("0.00", f.txtbalanceamt.Text)
        f.btnsubmit.PerformClick()
        Assert.Contains("Sale Entry Saved Successfully", TestUtil.Boxes)
        Dim m = TestUtil.Rows("Select SellerPartyID, GrandtotalAmount, PaidAmount from SaleTableMain").Rows(0)
        Assert.Equal(551.0, CDbl(m(1)))
        ' The sale is made for the challan's party.
        Assert.Equal("SURESH STORES", db.getPartyName(m(0), 1))
        Assert.Equal(2, TestUtil.Rows("Select * from SaleTableDetail").Rows.Count)
        Assert.Equal(1, TestUtil.Rows("Select * from ReceiptTable").Rows.Count)
        ' The challan is marked as converted once its sale is saved.
        Assert.True(CBool(TestUtil.Rows("Select YNSaleCreated from ChallanTableMain").Rows(0)(0)))
        ' Stock stays at 8, because the challan already took it down and the sale does not take it
        ' again.
        Assert.Equal(8.0, Stock(1))
        Assert.Equal("2", db.getBillnumber(1))
    End Sub
End Class
