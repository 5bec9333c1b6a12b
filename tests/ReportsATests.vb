' Stock Summary, Stock Transaction, Purchase Reports, Purchase Ledgers, Benchmark listing, Damage listing.
Public Class ReportsATests
    Private ReadOnly db As New clsDB

    Public Sub New()
        TestUtil.FreshDb()
        ' The stock rows put 8 of Soap Small in Main, 4 of it in Back, and 5 of Soap Large in
        ' Main, 17 in all. Oil and Salt get none.
        db.insrtGodown(1, "Main", "", "")
        db.insrtGodown(2, "Back", "", "")
        ' Soap Small (benchmark 10), Soap Large (5), Oil (none), Salt (3, never stocked).
        db.insrtProduct(1, 1, 1, 1, 1, "Grp", "Co", "Soap", "Small", 10, -1, 1, "01-12-2026", "3401", 18)
        db.insrtProduct(2, 1, 1, 1, 2, "Grp", "Co", "Soap", "Large", 5, -1, 1, "01-12-2026", "3401", 18)
        db.insrtProduct(3, 1, 1, 2, 1, "Grp", "Co", "Oil", "1L", 0, -1, 1, "01-12-2026", "1507", 5)
        db.insrtProduct(4, 1, 1, 3, 1, "Grp", "Co", "Salt", "1Kg", 3, -1, 1, "01-12-2026", "2501", 5)
        db.insrtstockmain(1, 1, 1, 1, 1, 1, 1, "05-12-2026", 8)
        db.insrtstockmain(2, 1, 2, 1, 1, 1, 1, "06-12-2026", 4)
        db.insrtstockmain(3, 1, 1, 1, 1, 1, 2, "06-12-2026", 5)
        db.insrtpurparty(1, 1, "Alpha Traders", "", "", "", "", "")
        db.insrtpurparty(2, 1, "Beta Suppliers", "", "", "", "", "")
    End Sub

    Private Function Cells(ByVal grid As DataGridView, ByVal col As Integer) As String
        ' Joins one column of every row with commas.
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)))
    End Function

    Private Sub Range(ByVal fromPicker As DateTimePicker, ByVal toPicker As DateTimePicker, ByVal fromDay As Integer, ByVal toDay As Integer)
        ' Days are taken in December 2026, matching the seeded dates.
        fromPicker.Value = New Date(2026, 12, fromDay)
        toPicker.Value = New Date(2026, 12, toDay)
    End Sub

    <Fact>
    Public Sub StockSummary_ShowsStockByGodownAndProductWithTotal()
        Dim f = TestUtil.Open(Of Stock_SummShort)()
        f.btnshow.PerformClick()
        ' Main is listed twice, with Soap Large's 5 before Soap Small's 8, then Back's 4: 5 + 8 +
        ' 4 = 17.
        Assert.Equal("Main,Main,Back", Cells(f.DataGridView, 2))
        Assert.Equal("5,8,4", Cells(f.DataGridView, 4))
        Assert.Equal("17.00", f.txttotqty.Text)

        f.cmbgodownid.SelectedValue = 2
        f.btnshow.PerformClick()
        Assert.Equal("Soap - Small", Cells(f.DataGridView, 3))
        Assert.Equal("4.00", f.txttotqty.Text)

        ' Index 0 clears the godown filter, and product 1 alone then gives 8 + 4 = 12 across both
        ' godowns.
        f.cmbgodownid.SelectedIndex = 0
        f.cmbproductid.SelectedValue = 1
        f.btnshow.PerformClick()
        Assert.Equal("8,4", Cells(f.DataGridView, 4))
        Assert.Equal("12.00", f.txttotqty.Text)
    End Sub

    <Fact>
    Public Sub StockTransaction_ShowsMovementsInRangeAsInOrOut()
        ' Main gets an opening 10, a sale of 2 on the 5th and a purchase of 3 on the 11th. The
        ' fourth movement, 5 on the 10th, is the one the Main filter below leaves out.
        db.insrtstocktransact(1, 1, 1, 1, 1, 1, 1, "01-12-2026", 0, 10, 10, "INI")
        db.insrtstocktransact(2, 1, 1, 1, 1, 1, 1, "05-12-2026", 10, 2, 8, "SALE")
        db.insrtstocktransact(3, 1, 1, 1, 1, 1, 1, "11-12-2026", 8, 3, 11, "PUR")
        db.insrtstocktransact(4, 1, 2, 1, 1, 1, 2, "10-12-2026", 0, 5, 5, "PUR")
        Dim f = TestUtil.Open(Of StockReport)()
        Range(f.dtfromdate, f.dttodate, 1, 10)
        f.btnshow.PerformClick()
        ' 1 to 10 December drops the 11th. In is 10 + 5 = 15 and out is 2. The stored codes are
        ' shown as words.
        Assert.Equal("01/12/2026,05/12/2026,10/12/2026", Cells(f.DataGridView, 1))
        Assert.Equal("Opening Stock,Sale,Purchase", Cells(f.DataGridView, 5))
        Assert.Equal("10,,5", Cells(f.DataGridView, 7))
        Assert.Equal(",2,", Cells(f.DataGridView, 8))
        Assert.Equal("15.00", f.txttotin.Text)
        Assert.Equal("2.00", f.txttotout.Text)

        f.cmbgodownid.SelectedValue = 1
        Range(f.dtfromdate, f.dttodate, 2, 11)
        ' Main over 2 to 11 December keeps the sale and the 11th purchase, so in is 3.
        f.btnshow.PerformClick()
        Assert.Equal("05/12/2026,11/12/2026", Cells(f.DataGridView, 1))
        Assert.Equal("3.00", f.txttotin.Text)
    End Sub

    Private Sub Purchase(ByVal id As Integer, ByVal party As Integer, ByVal day As Integer, ByVal total As Double, Optional ByVal office As Integer = 1)
        ' The day is padded to two digits, so 3 gives 03-12-2026.
        Dim d As String = Format(day, "00") & "-12-2026"
        db.insrtpurchmain(id, "PR" & id, d, party, "INV" & id, d, d, total, 1, d)
        db.insrtpurchdetail(id * 10 + 1, id, 1, office, 1, 1, 1, 1, 1, 2, 0, 100, "3401", 9, 18, 9, 18, 0, 0, 236)
        ' The first line is always 236, and the second carries total − 236, so a total of 472
        ' splits as 236 + 236. The office argument goes only on the lines, which is what
        ' OtherUsers filters on.
        db.insrtpurchdetail(id * 10 + 2, id, 2, office, 1, 1, 1, 1, 2, 1, 0, 200, "3401", 0, 0, 0, 0, 18, 36, total - 236)
    End Sub

    <Fact>
    Public Sub PurchaseReport_ShowsBillsAndLinesInRangeWithTotals()
        Purchase(1, 1, 3, 472)
        Purchase(2, 2, 8, 500)
        Purchase(3, 1, 20, 600)
        Dim f = TestUtil.Open(Of PurchaseReport)()
        Range(f.dtfromdate, f.dttodate, 1, 10)
        f.btnshow.PerformClick()
        Assert.Equal("PR1,PR2", Cells(f.SummaryGrid, 1))
        Assert.Equal("Alpha Traders,Beta Suppliers", Cells(f.SummaryGrid, 5))
        ' 472 + 500 = 972. PR3, on the 20th, lies outside the range.
        Assert.Equal("972.00", f.txttotamt.Text)

        f.rdbtnparticular.Checked = True
        f.cmbpartyid.SelectedValue = 1
        Range(f.dtfromdate, f.dttodate, 1, 31)
        f.btnshow.PerformClick()
        Assert.Equal("PR1,PR3", Cells(f.SummaryGrid, 1))
        ' Party 1 over the whole month gives 472 + 600 = 1072.
        Assert.Equal("1072.00", f.txttotamt.Text)

        f.rdbtndetail.Checked = True
        f.rdbtnall.Checked = True
        Range(f.dtfromdate, f.dttodate, 1, 10)
        f.btnshow.PerformClick()
        Assert.True(f.DetailGroupBox.Visible)
        Assert.Equal("Soap - Small,Soap - Large,Soap - Small,Soap - Large", Cells(f.Detailgrid, 5))
        ' Each of the four lines is expected to show 36 in column 8.
        Assert.Equal("36.00,36.00,36.00,36.00", Cells(f.Detailgrid, 8))
        Assert.Equal("972.00", f.txtunittotal.Text)
    End Sub

    <Fact>
    Public Sub PurchaseLedger_CountsEachBillOnceAndKeepsItsLastBalance()
        db.insrtPaymentTable(1, 1, "INV1", "01-12-2026", "01-12-2026", 1, 1, 1000, 0, 0, 1000, 1, "01-12-2026")
        ' INV1 has two rows: first 1000 due, then on the 5th 350 paid and 50 discount, leaving
        ' 600.
        db.insrtPaymentTable(2, 1, "INV1", "01-12-2026", "05-12-2026", 1, 1, 1000, 350, 50, 600, 1, "05-12-2026")
        db.insrtPaymentTable(3, 2, "INV2", "06-12-2026", "06-12-2026", 1, 2, 500, 0, 0, 500, 1, "06-12-2026")
        db.insrtPaymentTable(4, 3, "INV3", "20-12-2026", "20-12-2026", 1, 1, 700, 0, 0, 700, 1, "20-12-2026")
        Dim f = TestUtil.Open(Of PurchaseLedger)()
        Range(f.dtfromdate, f.dttodate, 1, 10)
        f.btnshow.PerformClick()
        ' INV1 is counted once with its last balance of 600, and INV3 on the 20th is out of range.
        ' Bills total 1000 + 500 = 1500 and dues 600 + 500 = 1100.
        Assert.Equal("INV1,INV2", Cells(f.DataGridView, 3))
        Assert.Equal("600.00,500.00", Cells(f.DataGridView, 9))
        Assert.Equal({"1500.00", "50.00", "350.00", "1100.00"}, {f.txtsumbill.Text, f.txtsumdisc.Text, f.txtsumpaid.Text, f.txtsumdue.Text})

        f.rdbtndetail.Checked = True
        f.btnshow.PerformClick()
        ' The detail view lists every payment row, yet the totals are expected to stay the same.
        Assert.Equal("01/12/2026,05/12/2026,06/12/2026", Cells(f.DataGridView, 5))
        Assert.Equal({"1500.00", "50.00", "350.00", "1100.00"}, {f.txtsumbill.Text, f.txtsumdisc.Text, f.txtsumpaid.Text, f.txtsumdue.Text})

        f.rdbtnparticular.Checked = True
        f.cmbpartyid.SelectedValue = 2
        Range(f.dtfromdate, f.dttodate, 1, 31)
        f.btnshow.PerformClick()
        Assert.Equal("INV2", Cells(f.DataGridView, 3))
        Assert.Equal("500.00", f.txtsumdue.Text)
    End Sub

    <Fact>
    Public Sub BenchMark_ListsProductsAtOrBelowTheirBenchmark()
        Dim f = TestUtil.Open(Of BenchMarkReport)()
        f.btnshow.PerformClick()
        ' Soap Small holds 12 over its 10 and Oil has no benchmark: neither is listed.
        Assert.Equal("Grp - Co - Salt - 1Kg,Grp - Co - Soap - Large", Cells(f.DataGridView, 1))
        ' The columns are benchmark, stock, and benchmark − stock: Salt gives 3 − 0 = 3 and Soap
        ' Large 5 − 5 = 0. A product standing exactly at its benchmark is still listed.
        Assert.Equal("3,5", Cells(f.DataGridView, 2))
        Assert.Equal("0,5", Cells(f.DataGridView, 3))
        Assert.Equal("3,0", Cells(f.DataGridView, 4))
    End Sub

    <Fact>
    Public Sub DamageList_ShowsDamagesInRangeWithTotalQuantity()
        db.insrtDMGMain(1, "DM1", "02-12-2026", 1, "02-12-2026")
        db.insrtdmgdetail(1, 1, 1, 1, 1, 1, 1, 1, 1, 2, "torn")
        db.insrtdmgdetail(2, 1, 2, 1, 2, 1, 1, 1, 2, 3, "wet")
        db.insrtDMGMain(2, "DM2", "09-12-2026", 1, "09-12-2026")
        db.insrtdmgdetail(3, 2, 1, 1, 1, 1, 1, 1, 1, 4, "broken")
        db.insrtDMGMain(3, "DM3", "15-12-2026", 1, "15-12-2026")
        db.insrtdmgdetail(4, 3, 1, 1, 1, 1, 1, 1, 1, 7, "late")
        Dim f = TestUtil.Open(Of Damagelist)()
        Range(f.dtfromdate, f.dttodate, 2, 9)
        ' 2 to 9 December takes both DM1 lines and DM2, so 2 + 3 + 4 = 9. The user column shows
        ' admin.
        f.btnshow.PerformClick()
        Assert.Equal("DM1,DM1,DM2", Cells(f.DataGridView, 2))
        Assert.Equal("torn,wet,broken", Cells(f.DataGridView, 7))
        Assert.Equal("admin", CStr(f.DataGridView.Rows(0).Cells(8).Value))
        Assert.Equal("9.00", f.txttotqty.Text)

        f.cmbproductid.SelectedValue = 1
        Range(f.dtfromdate, f.dttodate, 1, 31)
        ' Product 1 over the whole month gives 2 + 4 + 7 = 13, leaving out DM1's line of 3.
        f.btnshow.PerformClick()
        Assert.Equal("DM1,DM2,DM3", Cells(f.DataGridView, 2))
        Assert.Equal("13.00", f.txttotqty.Text)
    End Sub

    <Fact>
    Public Sub OtherUsers_SeeOnlyTheirOwnOffice()
        ' User 2 belongs to company 2, stock row 5 puts 6 there, and purchase 2 is entered on
        ' office 2.
        db.insrtUsr(2, "clerk", "clerk", "Clerk", -1, 2)
        db.UsrCrtlEntr(100, 2, 19, -1, -1, -1, -1)
        db.insrtstockmain(5, 2, 1, 1, 1, 1, 1, "07-12-2026", 6)
        Purchase(1, 1, 3, 472)
        Purchase(2, 2, 4, 500, 2)
        Dim s As New Stock_SummShort With {.PassedText = "2", .PassedcompText = "2"}
        s.Show()
        s.btnshow.PerformClick()
        ' The user sees only their own company's 6, and below only PR2 at 500.
        Assert.Equal("6", Cells(s.DataGridView, 4))
        Assert.Equal("6.00", s.txttotqty.Text)

        Dim p As New PurchaseReport With {.PassedText = "2", .PassedcompText = "2"}
        p.Show()
        Range(p.dtfromdate, p.dttodate, 1, 31)
        p.btnshow.PerformClick()
        Assert.Equal("PR2", Cells(p.SummaryGrid, 1))
        Assert.Equal("500.00", p.txttotamt.Text)
    End Sub
End Class
