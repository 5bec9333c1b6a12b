' The report forms GodownList, DailyReport, ProfitLossStatement, DailyCashBook, CashVoucherReprint
' and ChallantoSaleReport, each run through its Show button over entries made with clsDB.
Public Class ReportsBTests
    Private ReadOnly db As New clsDB
    Private Const D0 As String = "09-04-2026", D1 As String = "10-04-2026", D2 As String = "11-04-2026"

    Public Sub New()
        TestUtil.FreshDb()
    End Sub

    Private Function Cells(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToArray()
    End Function

    ' Print: OK to the print dialog, then the preview draws the document; returns the pages of its
    ' first drawing.
    Private Function PrintToPreview(ByVal print As Button, ByVal doc As Drawing.Printing.PrintDocument) As Integer
        Dim pages As Integer = 0, drawn As Boolean = False
        AddHandler doc.EndPrint, Sub(s, e) drawn = True
        AddHandler doc.PrintPage, Sub(s, e) If Not drawn Then pages += 1
        TestUtil.Answer(DialogResult.OK, DialogResult.OK)
        print.PerformClick()
        Return pages
    End Function

    Private Sub Sale(ByVal id As Integer, ByVal day As String, ByVal grand As Double, ByVal paid As Double)
        db.insrtsalemain(id, "SL/" & id, day, 1, 1, grand, 1, 0, 0, grand, paid, grand - paid, 1, day)
        db.insrtReceiptTable(id, id, "SL/" & id, day, day, 1, 1, grand, paid, 0, grand - paid, 0, 1, day)
    End Sub

    Private Sub SaleLine(ByVal saleid As Integer, ByVal prod As Integer, ByVal qty As Double, ByVal rate As Double)
        db.insrtsaledetail(saleid * 10 + prod, saleid, prod, 1, 1, 1, prod, 1, qty, rate, rate, qty * rate, qty * rate, "", 0, 0, 0, 0, 0, 0, "")
    End Sub

    Private Sub Purchase(ByVal id As Integer, ByVal day As String, ByVal prod As Integer, ByVal qty As Double, ByVal unit As Double)
        db.insrtpurchmain(id, "PR/" & id, day, 1, "INV" & id, day, day, qty * unit, 1, day)
        db.insrtpurchdetail(id, id, 1, 1, 1, 1, 1, prod, 1, qty, 0, unit, "", 0, 0, 0, 0, 0, 0, qty * unit)
    End Sub

    Private Sub CashBook()
        db.insrtledger(1, "Rent", 1)
        db.insrtledger(2, "Counter Sales", 1)
        db.InsertCashMain(1, D1, 1, 1000, 1400)
        db.insertCashTrans(1, 1, "2026/CV/0001", D1, 1, 2, 1, 500, "cash sale", 1, D1)
        db.insertCashTrans(2, 1, "2026/CV/0002", D1, 1, 1, 2, 300, "april rent", 1, D1)
        db.insertCashTrans(3, 1, "2026/CV/0003", D1, 1, 2, 1, 200, "cash sale", 1, D1)
        db.insertCashTrans(4, 2, "2026/CV/0004", D1, 2, 2, 1, 999, "other office", 1, D1)
        db.InsertCashMain(3, D2, 1, 1400, 1450)
        db.insertCashTrans(5, 3, "2026/CV/0005", D2, 1, 2, 1, 50, "next day", 1, D2)
    End Sub

    <Fact>
    Public Sub GodownListShowsEveryGodownByName()
        db.insrtGodown(11, "Zeta Store", "2 Hill Rd", "222")
        db.insrtGodown(12, "Alpha Store", "1 Main Rd", "111")
        Dim f = TestUtil.Open(Of GodownList)()
        f.btnshow.PerformClick()
        Assert.Equal({"1|Alpha Store|1 Main Rd|111", "2|Zeta Store|2 Hill Rd|222"}, Cells(f.DataGridView))
    End Sub

    ' Only the chosen day counts; receipts and payments only where money was paid (the sale and
    ' purchase entries write a row with nothing paid).
    <Fact>
    Public Sub DailyReportCountsAndSumsOneDaysEntries()
        Sale(1, D1, 1000, 600) : Sale(2, D1, 500, 0) : Sale(3, D2, 700, 700)
        Purchase(1, D1, 1, 10, 200) : Purchase(2, D1, 1, 1, 300) : Purchase(3, D0, 1, 1, 999)
        db.insrtPaymentTable(1, 1, "INV1", D1, D1, 1, 1, 2000, 0, 0, 2000, 1, D1)
        db.insrtPaymentTable(2, 1, "INV1", D1, D1, 1, 1, 2000, 800, 0, 1200, 1, D1)
        db.insrtPaymentTable(3, 2, "INV2", D1, D2, 1, 1, 300, 300, 0, 0, 1, D2)
        db.insrtDMGMain(1, "DM/1", D1, 1, D1)
        db.insrtdmgdetail(1, 1, 1, 1, 1, 1, 1, 1, 1, 2, "broken")
        db.insrtdmgdetail(2, 1, 2, 1, 1, 1, 1, 2, 1, 3, "wet")
        db.insrtDMGMain(2, "DM/2", D2, 1, D2)
        db.insrtdmgdetail(3, 2, 1, 1, 1, 1, 1, 1, 1, 5, "torn")
        Dim f = TestUtil.Open(Of DailyReport)()
        f.dtreportdate.Value = New Date(2026, 4, 10)
        f.btnshow.PerformClick()
        Assert.Equal({"Sales|2|1500.00", "Receipts|1|600.00", "Purchases|2|2300.00", "Payments|1|800.00", "Damage (Quantity)|2|5.00"}, Cells(f.DataGridView))
    End Sub

    ' Cost is the quantity sold at the weighted average purchase price; a product never purchased
    ' costs 0. Sales outside the range are left out. A return dated in the range takes its quantity
    ' off, and its value at the sale line's taxable value per unit (not its refund with GST); one
    ' dated outside is left out.
    <Fact>
    Public Sub ProfitLossSetsSaleValueAgainstAveragePurchaseCost()
        db.insrtProduct(1, 1, 1, 1, 1, "Stationery", "Acme", "Pen", "Blue", 0, -1, 1, D0, "", 18)
        db.insrtProduct(2, 1, 1, 2, 1, "Stationery", "Acme", "Ink", "Black", 0, -1, 1, D0, "", 18)
        Purchase(1, D0, 1, 10, 20) : Purchase(2, D0, 1, 30, 40)
        Sale(1, D1, 0, 0) : SaleLine(1, 1, 4, 50)
        Sale(2, D2, 0, 0) : SaleLine(2, 1, 2, 50) : SaleLine(2, 2, 3, 10)
        Sale(3, D0, 0, 0) : SaleLine(3, 1, 100, 50)
        For Each r In {({1, 2, 1, D2}), ({2, 3, 50, D0})}
            db.insrtsaleretmain(r(0), 1, "SLR/" & r(0), r(3), r(1), "SL/" & r(1), r(3), r(3), 1, "", 59 * r(2), 1, r(3))
            db.insrtsalereturndetail(r(0), r(0), 1, 1, 1, 1, 1, 1, r(2), 59, 59 * r(2))
        Next
        Dim f = TestUtil.Open(Of ProfitLossStatement)()
        f.dtfromdate.Value = New Date(2026, 4, 10)
        f.dttodate.Value = New Date(2026, 4, 11)
        f.btnshow.PerformClick()
        Assert.Equal({"1|Pen - Blue|5|250.00|175.00|75.00", "2|Ink - Black|3|30.00|0.00|30.00"}, Cells(f.DataGridView))
        Assert.Equal({"280.00", "175.00", "105.00"}, {f.txttotsale.Text, f.txttotcost.Text, f.txtprofit.Text})
        f.DataGridView.DrawToBitmap(New Drawing.Bitmap(f.DataGridView.Width, f.DataGridView.Height), f.DataGridView.ClientRectangle) ' the rows are drawn
    End Sub

    ' The day's vouchers of the user's office only; opening from the day's cash row, closing =
    ' opening + receipts - payments. The print runs 26 rows a page.
    <Fact>
    Public Sub DailyCashBookShowsTheDaysVouchersWithBalances()
        CashBook()
        Dim f = TestUtil.Open(Of DailyCashBook)()
        f.dtcashdate.Value = New Date(2026, 4, 10)
        f.btnshow.PerformClick()
        Assert.Equal({"1|2026/CV/0001|Counter Sales|cash sale|500.00|", "2|2026/CV/0002|Rent|april rent||300.00", "3|2026/CV/0003|Counter Sales|cash sale|200.00|"}, Cells(f.DataGridView))
        Assert.Equal({"1000.00", "700.00", "300.00", "1400.00"}, {f.txtopeningbal.Text, f.txtrcpttotal.Text, f.txtpaytotal.Text, f.txtclosingbal.Text})
        For i As Integer = 1 To 27
            f.DataGridView.Rows.Add(New String() {"", "", "", "", "1.00", ""})
        Next
        Assert.Equal(2, PrintToPreview(f.btnprint, f.Pdcreport))
    End Sub

    <Fact>
    Public Sub CashVoucherReprintShowsThePickedVoucherOfTheOffice()
        CashBook()
        Dim f = TestUtil.Open(Of CashVoucherReprint)()
        Assert.Equal(4, f.cmbvoucherno.Items.Count)
        f.cmbvoucherno.SelectedIndex = 1
        f.btnshow.PerformClick()
        Assert.Equal({"2026/CV/0002", "10/04/2026", "Rent", "Payment", "300.00", "april rent"}, {f.cmbvoucherno.Text, f.txtvoucherdate.Text, f.txtledger.Text, f.txtmode.Text, f.txtamount.Text, f.txtnaration.Text})
        Assert.Equal(1, PrintToPreview(f.btnPrint, f.Pdcreport))
    End Sub

    ' Converted challans (YNSaleCreated set by updtchallanMain) dated in the range, with the sale's
    ' bill amount; a user other than 1 sees only the challans of the office.
    <Fact>
    Public Sub ChallanToSaleListsConvertedChallansInTheRange()
        db.insrtcompany(2, "Branch", "", "", "", "", "", "", "", "", "", "")
        db.insrtsellerparty(1, 1, "Ram Traders", "", "", "", "", "")
        db.insrtChallanmain(1, "CH/1", D1, 1, 1, 0, 1, D1) : db.updtchallanMain("SL/1", D2, -1, 1) : Sale(1, D2, 1000, 0)
        db.insrtChallanmain(2, "CH/2", D2, 2, 1, 0, 1, D2) : db.updtchallanMain("SL/2", D2, -1, 2) : Sale(2, D2, 500, 0)
        db.insrtChallanmain(3, "CH/3", D1, 1, 1, 0, 1, D1)
        db.insrtChallanmain(4, "CH/4", D0, 1, 1, 0, 1, D0) : db.updtchallanMain("SL/3", D0, -1, 4) : Sale(3, D0, 700, 0)
        Dim f = TestUtil.Open(Of ChallantoSaleReport)()
        f.dtfromdate.Value = New Date(2026, 4, 10)
        f.dttodate.Value = New Date(2026, 4, 11)
        f.btnshow.PerformClick()
        Assert.Equal({"1|XYZ Company|Ram Traders|CH/1|10/04/2026|SL/1|11/04/2026|1000.00", "2|Branch|Ram Traders|CH/2|11/04/2026|SL/2|11/04/2026|500.00"}, Cells(f.DataGridView))
        Assert.Equal("1500.00", f.txttotamt.Text)

        db.UsrCrtlEntr(100, 2, 19, 0, 0, -1, 0)
        Dim g As New ChallantoSaleReport With {.PassedText = "2", .PassedcompText = "1"}
        g.Show()
        g.dtfromdate.Value = New Date(2026, 4, 10)
        g.dttodate.Value = New Date(2026, 4, 11)
        g.btnshow.PerformClick()
        Assert.Equal("1000.00", g.txttotamt.Text)
    End Sub

    ' The permission comes through each report's ReportNames row: a user who may view "Reports
    ' General" (19) but not "Reports Specific" (20) gets only the general ones. (A LockTable row keeps
    ' the MainFrm that a refused report brings back from starting the demo period.)
    <Fact>
    Public Sub EachReportChecksTheModuleOfItsReportType()
        db.insrtLockTable(Today.ToString("yyyy-MM-dd"), Today.AddDays(15).ToString("yyyy-MM-dd"), Today.ToString("yyyy-MM-dd"))
        db.UsrCrtlEntr(100, 2, 19, 0, 0, -1, 0)
        db.UsrCrtlEntr(101, 2, 20, 0, 0, 0, 0)
        Dim refused As New List(Of String)
        For Each f As Form In New Form() {New GodownList, New ChallantoSaleReport, New DailyReport, New ProfitLossStatement, New DailyCashBook, New CashVoucherReprint}
            CallByName(f, "PassedText", CallType.Let, "2")
            CallByName(f, "PassedcompText", CallType.Let, "1")
            TestUtil.Boxes.Clear()
            f.Show()
            Application.DoEvents()
            If TestUtil.Boxes.Contains("You Do Not Have the Requisite Permission") Then refused.Add(f.Name)
        Next
        Assert.Equal({"DailyReport", "ProfitLossStatement", "DailyCashBook", "CashVoucherReprint"}, refused)
    End Sub
End Class
