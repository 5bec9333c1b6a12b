' The master, user and report forms of the first commit, opened as MainFrm opens them.
Public Class MastersReportsTests
    Private ReadOnly db As New clsDB

    Public Sub New()
        ' xUnit builds a fresh instance for each test, so every test starts from a reset database
        ' with only one lock-table row added, built from today and the date fifteen days later.
        TestUtil.FreshDb()
        db.insrtLockTable(Today, Today.AddDays(15), Today)
    End Sub

    ' Typing into a combo box (under Mono, setting Text to the item already selected blanks it).
    Private Sub Type(ByVal c As ComboBox, ByVal text As String)
        ' Clearing the selection first makes the new Text take effect even when it names the item
        ' already chosen. An empty string leaves the combo with nothing picked, which the report
        ' tests use to bring up their "Select ..." messages.
        c.SelectedIndex = -1
        c.Text = text
    End Sub

    Private Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer, Optional ByVal how As String = "OnCellClick")
        ' CurrentCell is set before the event is raised, so handlers that read the current row see
        ' the same cell as the event arguments. Those arguments take the column first, then the
        ' row.
        g.CurrentCell = g.Rows(row).Cells(col)
        Raise(g, how, New DataGridViewCellEventArgs(col, row))
    End Sub

    ' Print: OK to a notice and the print dialog, then the preview draws the pages (more than once when
    ' it is resized). Returns the pages drawn.
    Private Function PrintToPreview(ByVal print As Button, ByVal doc As System.Drawing.Printing.PrintDocument) As Integer
        Dim pages As Integer = 0
        ' The handler is attached before the click, so every PrintPage raised while the preview
        ' renders is counted, including repeat draws. A result of zero means no page was drawn.
        AddHandler doc.PrintPage, Sub(s, e) pages += 1
        ' Two OK answers are queued, one for the notice and one for the print dialog, which the
        ' Print button shows in that order.
        TestUtil.Answer(DialogResult.OK, DialogResult.OK)
        print.PerformClick()
        Return pages
    End Function

    ' Company 1's name stays locked when it is edited; the rest is saved.
    <Fact>
    Public Sub CompanyDetailsKeepsCompany1sNameAndSavesTheEditedAddressGstAndState()
        Dim f As CompanyDetails = TestUtil.Open(Of CompanyDetails)()
        ' Clicking column 13 of row 0 picks company 1 for editing. The asserts then expect its
        ' name box to be disabled and the edit prompt to be the first message.
        ClickCell(f.DataGridView, 0, 13)
        Assert.False(f.txtcompname.Enabled)
        f.txtcompaddress.Text = "12 Park Street, Kolkata"
        f.txtcompGST.Text = "19ABCDE1234F1Z5"
        f.txtcompSTATE.Text = "Assam"
        f.btnsubmit.PerformClick()
        Dim r As DataRow = TestUtil.Rows("Select CompanyName, CompanyAddress, CompGST, CompSTATE, CompSTATECODE from CompanyMaster").Rows(0)
        ' The expected state code stays 19 while the state text becomes Assam, so the saved code
        ' does not follow the typed state name.
        Assert.Equal({"XYZ Company", "12 Park Street, Kolkata", "19ABCDE1234F1Z5", "Assam", "19"}, r.ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal({"Do you want to Edit this record", "Company Details Updated Successfully"}, TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub CreateUsersAddsASecondUserWithEveryModuleAndEditsThePickedRow()
        Dim f As CreateUsers = TestUtil.Open(Of CreateUsers)()
        ' This first Add has a password but no login name. It is expected to be refused with the
        ' user-name message and to save nothing, so the second Add creates Loginid 2.
        f.cmbcompid.SelectedIndex = 0
        f.txtpasswrd.Text = "pw"
        f.btnadd.PerformClick()
        f.txtloginname.Text = "clerk"
        f.txtemplname.Text = "Ram Das"
        f.btnadd.PerformClick()
        Assert.Equal("2|clerk|pw|Ram Das|-1|1", String.Join("|", TestUtil.Rows("Select Loginid, LoginName, LoginPassword, EmpName, YNActive, CompanyID from LoginTbl where Loginid=2").Rows(0).ItemArray))
        ' Expected: 23 UserCntrlMaster rows for user 2, with ModuleIDs 1 to 23, and all four Allow
        ' flags together summing to 0. That is one row per module with nothing granted yet.
        Assert.Equal("23|1|23|0", String.Join("|", TestUtil.Rows("Select count(*), min(ModuleID), max(ModuleID), sum(Allow_Add+Allow_Edit+Allow_View+Allow_Delete) from UserCntrlMaster where UserID=2").Rows(0).ItemArray))
        ' Double-clicking row 1 picks the clerk, and the current cell is then moved to row 0
        ' before Add. The asserts show the update still lands on Loginid 2 and leaves Loginid 1 as
        ' Administrator, so the row to edit is fixed when it is double-clicked.
        ClickCell(f.DataGridView, 1, 1, "OnCellDoubleClick")
        f.txtemplname.Text = "Ram Prasad Das"
        f.DataGridView.CurrentCell = f.DataGridView.Rows(0).Cells(1)
        f.btnadd.PerformClick()
        Assert.Equal("Ram Prasad Das", db.SelectData("Select EmpName from LoginTbl where Loginid=2"))
        Assert.Equal("Administrator", db.SelectData("Select EmpName from LoginTbl where Loginid=1"))
        Assert.Equal({"Please give a User Name to create new user", "Login Saved Successfully", "Do You want to Edit selected Record ?", "Login Updated Successfully"}, TestUtil.Boxes)
        ' After an update the button is expected to read Add again, back in insert mode.
        Assert.Equal("Add", f.btnadd.Text)

        ClickCell(f.DataGridView, 1, 1, "OnCellDoubleClick")
        f.txtloginname.Text = "ADMIN" ' the other user's login name
        ' ADMIN differs from the first login's name only in letter case. The save is still
        ' expected to be refused, leaving LoginName 2 as clerk.
        f.btnadd.PerformClick()
        Assert.Contains("Login Name Already Exists", TestUtil.Boxes)
        Assert.Equal("clerk", db.SelectData("Select LoginName from LoginTbl where Loginid=2"))
    End Sub

    <Fact>
    Public Sub ChangePaswdRefusesAWrongOldPasswordAndChangesIt()
        Dim f As ChangePaswd = TestUtil.Open(Of ChangePaswd)()
        Type(f.cmbloginid, "admin")
        f.txtpasswrd.Text = "wrong"
        f.txtnewpsswd.Text = "secret"
        f.txtcnfpsswd.Text = "secret"
        ' The first submit carries a wrong old password and must leave LoginPassword unchanged as
        ' admin. The second submit, with admin typed, changes it.
        f.btnsubmit.PerformClick()
        Assert.Equal("admin", db.SelectData("Select LoginPassword from LoginTbl where Loginid=1"))
        f.txtpasswrd.Text = "admin"
        f.btnsubmit.PerformClick()
        ' After the change the old password is expected in PrevPassword and the new one in
        ' LoginPassword.
        Assert.Equal("secret|admin", String.Join("|", TestUtil.Rows("Select LoginPassword, PrevPassword from LoginTbl where Loginid=1").Rows(0).ItemArray))
        ' Only the first two messages are compared.
        Assert.Equal({"Prev Password does not match", "Password Changed Successfully"}, TestUtil.Boxes.Take(2))
    End Sub

    Private Sub EnterProduct(ByVal f As ProductMaster, ByVal grp As String, ByVal comp As String, ByVal prod As String, ByVal item As String, ByVal hsn As String, ByVal gst As String)
        ' Fills the form in the order a user would: the group is confirmed with Enter, then
        ' company, product and item. LostFocus is raised after company and product, as leaving
        ' those boxes would do. When hsn or gst is Nothing, that box is left untouched, so it
        ' keeps whatever the form already holds.
        TestUtil.Type(f.cmbgroupid, grp & vbCr)
        Type(f.cmbcompid, comp)
        Raise(f.cmbcompid, "OnLostFocus", EventArgs.Empty)
        Type(f.cmbprodid, prod)
        Raise(f.cmbprodid, "OnLostFocus", EventArgs.Empty)
        Type(f.cmbitemid, item)
        If hsn IsNot Nothing Then f.txthsncode.Text = hsn
        If gst IsNot Nothing Then f.txtgstperc.Text = gst
        f.btnAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub ProductMasterCreatesTwoProductsAndEditsThePickedOne()
        Dim f As ProductMaster = TestUtil.Open(Of ProductMaster)()
        ' A blank HSN code is refused and nothing is saved, so the next call creates MainProductID
        ' 1.
        EnterProduct(f, "fan", "usha", "ceiling", "48 INCH", "", "18")
        EnterProduct(f, "fan", "usha", "ceiling", "48 INCH", "8414", "18")
        ' The group typed as f, followed by Enter, is expected to end on FAN with GroupID 1. BAJAJ
        ' is a new company, so ProductCompanyID is 2, and TABLE is numbered ProductID 1 within
        ' that company. HSN 8414 and GST 18 are expected even though this call types neither.
        EnterProduct(f, "f", "bajaj", "table", "16 INCH", Nothing, Nothing)
        Assert.Equal({"1|1|1|1|1|FAN|USHA|CEILING|48 INCH|8414|18", "2|1|2|1|1|FAN|BAJAJ|TABLE|16 INCH|8414|18"},
                     TestUtil.Rows("Select MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID, GroupName, ProductCompanyName, ProductName, ItemName, HSNCode, GSTPerc from ProductMaster order by MainProductID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ' Row 1 is clicked at column 14 before row 0 is picked at column 1. The asserts expect row
        ' 0, MainProductID 1, to be the one edited, and both prompts to appear.
        ClickCell(f.DataGridView, 1, 14)
        ClickCell(f.DataGridView, 0, 1)
        Raise(f.cmbgroupid, "OnLostFocus", EventArgs.Empty)
        Raise(f.cmbcompid, "OnLostFocus", EventArgs.Empty)
        ' The new name is expected to be stored upper-cased as CEILING DLX, together with GST 12,
        ' while row 2 stays as it was.
        Type(f.cmbprodid, "ceiling dlx")
        Raise(f.cmbprodid, "OnLostFocus", EventArgs.Empty)
        f.txtgstperc.Text = "12"
        f.btnAdd.PerformClick()
        Assert.Equal({"1|CEILING DLX|48 INCH|12", "2|TABLE|16 INCH|18"}, TestUtil.Rows("Select MainProductID, ProductName, ItemName, GSTPerc from ProductMaster order by MainProductID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        Assert.Equal({"HSN Code Cannot be Blank", "Product Created Successfully", "Product Created Successfully", "Do you want to Edit this record", "Only Benchmark, Name of Product and YNActive can be changed", "Product Update Successfully"}, TestUtil.Boxes)

        ' With no product chosen, Search is expected to add no message, so the count stays at 6,
        ' and to leave the grid empty.
        f.cmbfullproduct.SelectedIndex = -1 ' Search with no product chosen finds none
        f.btnsearch.PerformClick()
        Assert.Equal(6, TestUtil.Boxes.Count)
        Assert.Equal(0, f.DataGridView.Rows.Count)
    End Sub

    ' Report data as the entry forms write it, through clsDB's own inserts: two products of one group
    ' (two companies, so both are ProductID 1), two purchases, two sales (the first with both items),
    ' their receipts and one cancelled sale.
    Private Sub Entries()
        ' Worked figures. Purchase 1 is 10 at 100 = 1000, plus 90 + 90 tax = 1180. Purchase 2 is
        ' 10 at 80 = 800, plus 72 + 72 = 944. Sale 1 has 2 × 500 = 1000, plus 90 + 90 = 1180, and
        ' 1 × 200 = 200, plus 18 + 18 = 236, making a 1416 memo with 1000 paid and 416 due. Sale 2
        ' is 500 + 45 + 45 = 590, paid in full.
        db.insrtProduct(1, 1, 1, 1, 1, "FAN", "USHA", "CEILING", "48 INCH", 0, -1, 1, "01-04-2026", "8414", 18)
        db.insrtProduct(2, 1, 2, 1, 1, "FAN", "BAJAJ", "TABLE", "16 INCH", 0, -1, 1, "01-04-2026", "8414", 18)
        db.insrtpurparty(1, 1, "Usha Distributors", "Howrah", "033-1", "98301", "", "19AAB")
        db.insrtsellerparty(1, 1, "Ram Stores", "Kolkata", "033-2", "19AAC", "West Bengal", "19")
        db.insrtsellerparty(2, 1, "Shyam Agencies", "Siliguri", "0353-3", "19AAD", "West Bengal", "19")
        db.insrtpurchmain(1, "PR/1", "05-04-2026", 1, "INV-11", "05-04-2026", "05-04-2026", 1180, 1, "05-04-2026")
        db.insrtpurchdetail(1, 1, 1, 1, 1, 1, 1, 1, 1, 10, 150, 100, "8414", 9, 90, 9, 90, 0, 0, 1180)
        db.insrtpurchmain(2, "PR/2", "20-04-2026", 1, "INV-12", "20-04-2026", "20-04-2026", 944, 1, "20-04-2026")
        db.insrtpurchdetail(2, 2, 1, 1, 1, 1, 2, 1, 1, 10, 120, 80, "8414", 9, 72, 9, 72, 0, 0, 944)
        db.insrtsalemain(1, "SL/1", "10-04-2026", 1, 1, 1416, 1, 0, 0, 1416, 1000, 416, 1, "10-04-2026")
        db.insrtsaledetail(1, 1, 1, 1, 1, 1, 1, 1, 2, 590, 500, 1000, 1180, "8414", 9, 90, 9, 90, 0, 0, "")
        db.insrtsaledetail(2, 1, 2, 1, 1, 2, 1, 1, 1, 236, 200, 200, 236, "8414", 9, 18, 9, 18, 0, 0, "")
        db.insrtReceiptTable(1, 1, "SL/1", "10-04-2026", "10-04-2026", 1, 1, 1416, 1000, 0, 416, 0, 1, "10-04-2026")
        db.insrtsalemain(2, "SL/2", "25-04-2026", 1, 2, 590, 1, 0, 0, 590, 590, 0, 1, "25-04-2026")
        db.insrtsaledetail(3, 2, 1, 1, 1, 1, 1, 1, 1, 590, 500, 500, 590, "8414", 9, 45, 9, 45, 0, 0, "")
        db.insrtReceiptTable(2, 2, "SL/2", "25-04-2026", "25-04-2026", 1, 2, 590, 590, 0, 0, -1, 1, "25-04-2026")
        ' The cancellation is dated 28-04 for a memo of 27-04: 500 billed, 200 paid, 300 due.
        db.insrtcancelRecords(1, 2, "Sale", "28-04-2026", 1, "SL/3 1", "27-04-2026", 500, 200, 300, "Wrong party", 1, "28-04-2026")
    End Sub

    Private Function Cells(ByVal g As DataGridView, ByVal ParamArray cols() As Integer) As String()
        ' Gives one string per grid row, with the chosen columns joined by "|" in the order given.
        ' A cell with no value becomes an empty field, which is how the expected arrays show
        ' values printed only on the first row of a group.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", cols.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray()
    End Function

    Private Sub Range(ByVal fromPicker As DateTimePicker, ByVal toPicker As DateTimePicker, ByVal d1 As Integer, ByVal d2 As Integer)
        ' Both pickers are set to days of April 2026, and the tests treat both end days as
        ' included.
        fromPicker.Value = New Date(2026, 4, d1)
        toPicker.Value = New Date(2026, 4, d2)
    End Sub

    <Fact>
    Public Sub SaleReportShowsEachSaleOnceWithTotalsByDateAndParty()
        Entries()
        Dim f As SaleReport = TestUtil.Open(Of SaleReport)()
        Range(f.dtfromdate, f.dttodate, 10, 25)
        f.btnshow.PerformClick()
        ' The company name appears only on the first row, so the second row's field is empty.
        Assert.Equal({"1|XYZ Company|Ram Stores|SL/1|10/04/2026|1416.00|1000.00|416.00", "2||Shyam Agencies|SL/2|25/04/2026|590.00|590.00|0.00"}, Cells(f.SummaryGrid, 0, 1, 2, 3, 4, 9, 10, 11))
        ' Totals: 1416 + 590 = 2006 billed, 1000 + 590 = 1590 paid, and 416 + 0 = 416 due.
        Assert.Equal({"2006.00", "1590.00", "416.00"}, {f.txttotamt.Text, f.txtpaidamt.Text, f.txtbalamt.Text})
        f.rdbtnparticular.Checked = True
        ' Showing a particular party with none typed is expected to give "Select Party", the only
        ' message in this test.
        Type(f.cmbwholesaleid, "")
        f.btnshow.PerformClick()
        Type(f.cmbwholesaleid, "Ram Stores")
        f.btnshow.PerformClick()
        Assert.Equal({"1|SL/1|1416.00"}, Cells(f.SummaryGrid, 0, 3, 9))
        Assert.Equal("1416.00", f.txttotamt.Text)
        f.rdbtndetail.Checked = True
        f.btnshow.PerformClick()
        ' The detail lines of SL/1 show the memo number on the first line only. The unit total is
        ' 1180 + 236 = 1416.
        Assert.Equal({"SL/1|CEILING - 48 INCH|2|590.00|1180.00", "|TABLE - 16 INCH|1|236.00|236.00"}, Cells(f.Detailgrid, 2, 5, 6, 7, 11))
        Assert.Equal("1416.00", f.txtunittotal.Text)
        Assert.Equal({"Select Party"}, TestUtil.Boxes)
    End Sub

    ' A login other than 1 sees each memo once, whatever its lines, and an empty range clears the totals.
    <Fact>
    Public Sub SaleReportForAnotherLoginShowsEachMemoOnce()
        Entries()
        db.insrtUsr(2, "clerk", "clerk", "Clerk", -1, 1)
        db.UsrCrtlEntr(100, 2, 19, -1, -1, -1, -1)
        ' The form is built with New, and PassedText and PassedcompText are set before Show, so it
        ' runs as login 2 of company 1 rather than being opened through TestUtil.Open.
        Dim f As New SaleReport With {.PassedText = "2", .PassedcompText = "1"}
        f.Show()
        Range(f.dtfromdate, f.dttodate, 10, 25)
        f.btnshow.PerformClick()
        ' SL/1 appears once even though it has two sale lines.
        Assert.Equal({"1|SL/1|1416.00", "2|SL/2|590.00"}, Cells(f.SummaryGrid, 0, 3, 9))
        Assert.Equal("2006.00", f.txttotamt.Text)
        ' 1 to 5 April holds no sale, so the total is expected to be cleared to 0.00 rather than
        ' kept from the previous show.
        Range(f.dtfromdate, f.dttodate, 1, 5)
        f.btnshow.PerformClick()
        Assert.Equal("0.00", f.txttotamt.Text)
    End Sub

    <Fact>
    Public Sub CostPriceReportListsPurchasePricesByDateAndProduct()
        Entries()
        Dim f As CostPriceReport = TestUtil.Open(Of CostPriceReport)()
        ' 5 to 20 April takes in both purchases, the one on the 20th included.
        Range(f.dtfromdate, f.dttodate, 5, 20)
        f.btnshow.PerformClick()
        Assert.Equal({"1|XYZ Company|CEILING - 48 INCH|Usha Distributors|INV-11|05/04/2026|100", "2||TABLE - 16 INCH|Usha Distributors|INV-12|20/04/2026|80"}, Cells(f.DataGridView, 0, 1, 2, 3, 4, 5, 6))
        f.rdbtnparticular.Checked = True
        Type(f.cmbproductid, "")
        f.btnshow.PerformClick()
        ' The unknown text stays in the box through LostFocus and Enter without raising a message.
        ' The only message expected is "Select Product", from the blank show.
        Type(f.cmbproductid, "NO SUCH") ' not in the list: left as it is
        Raise(f.cmbproductid, "OnLostFocus", EventArgs.Empty)
        Raise(f.cmbproductid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        ' The list text is "group - company - product - item", while the grid shows only "product
        ' - item".
        Type(f.cmbproductid, "FAN - BAJAJ - TABLE - 16 INCH")
        Raise(f.cmbproductid, "OnLostFocus", EventArgs.Empty)
        f.btnshow.PerformClick()
        Assert.Equal({"TABLE - 16 INCH|80"}, Cells(f.DataGridView, 2, 6))
        Assert.Equal({"Select Product"}, TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub SellingPriceReportListsSalePricesByDateAndProduct()
        Entries()
        Dim f As SellingPriceReport = TestUtil.Open(Of SellingPriceReport)()
        Range(f.dtfromdate, f.dttodate, 10, 25)
        f.btnshow.PerformClick()
        ' There is one row per sale line, with both CEILING lines together. The second of them has
        ' empty company and product fields, as it repeats the product above.
        Assert.Equal({"1|XYZ Company|CEILING - 48 INCH|Ram Stores|10/04/2026|590", "2|||Shyam Agencies|25/04/2026|590", "3||TABLE - 16 INCH|Ram Stores|10/04/2026|236"}, Cells(f.DataGridView, 0, 1, 2, 3, 4, 5))
        f.rdbtnparticular.Checked = True
        Type(f.cmbproductid, "")
        f.btnshow.PerformClick()
        Type(f.cmbproductid, "NO SUCH") ' not in the list: left as it is
        Raise(f.cmbproductid, "OnLostFocus", EventArgs.Empty)
        Raise(f.cmbproductid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Type(f.cmbproductid, "FAN - USHA - CEILING - 48 INCH")
        Raise(f.cmbproductid, "OnLostFocus", EventArgs.Empty)
        f.btnshow.PerformClick()
        ' Only the two CEILING lines are expected, one for each party, both at 590.
        Assert.Equal({"CEILING - 48 INCH|Ram Stores|590", "|Shyam Agencies|590"}, Cells(f.DataGridView, 2, 3, 5))
        Assert.Equal({"Select Product"}, TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub SaleLedgerTotalsReceiptsPerMemoByDateAndParty()
        Entries()
        ' Receipt 3 pays the remaining 416 of SL/1 on 20-04. Receipt 4 is for memo SL/4, which has
        ' no sale row: 590 billed, 90 paid, 500 due.
        db.insrtReceiptTable(3, 1, "SL/1", "10-04-2026", "20-04-2026", 1, 1, 1416, 416, 0, 0, -1, 1, "20-04-2026")
        db.insrtReceiptTable(4, 4, "SL/4", "26-04-2026", "26-04-2026", 1, 2, 590, 90, 0, 500, 0, 1, "26-04-2026")
        Dim f As SaleLedgerFrm = TestUtil.Open(Of SaleLedgerFrm)()
        Range(f.dtfromdate, f.dttodate, 10, 25)
        f.btnshow.PerformClick()
        ' Over 10 to 25 April, SL/1 is expected fully paid at 1000 + 416 = 1416 with nothing due.
        ' Receipt 4, dated 26-04, is left out. The due total reads "00.00".
        Assert.Equal({"XYZ Company|Ram Stores|SL/1|1416|1416|0", "|Shyam Agencies|SL/2|590|590|0"}, Cells(f.SummaryGrid, 1, 2, 3, 5, 7, 8))
        Assert.Equal({"2006.00", "2006.00", "00.00"}, {f.txtsumbill.Text, f.txtsumpaid.Text, f.txtsumdue.Text})
        f.rdbtnparticular.Checked = True
        Type(f.cmbpartyid, "")
        f.btnshow.PerformClick()
        Type(f.cmbpartyid, "Shyam Agencies")
        Range(f.dtfromdate, f.dttodate, 11, 26)
        f.btnshow.PerformClick()
        ' For Shyam Agencies over 11 to 26 April, both memos are listed: 590 + 590 = 1180 billed,
        ' 590 + 90 = 680 paid, and 500 due.
        Assert.Equal({"SL/2|590|590|0", "SL/4|590|90|500"}, Cells(f.SummaryGrid, 3, 5, 7, 8))
        Assert.Equal({"1180.00", "680.00", "500.00"}, {f.txtsumbill.Text, f.txtsumpaid.Text, f.txtsumdue.Text})
        f.rdbtnAll.Checked = True
        f.rdbtndetail.Checked = True
        f.btnshow.PerformClick()
        ' In the detail view, SL/1 has two receipt lines, and the second leaves the memo and bill
        ' fields blank. Bills sum to 1416 + 590 + 590 = 2596 and payments to 1000 + 416 + 590 + 90
        ' = 2096.
        Assert.Equal({"SL/1|10/04/2026|1416|1000", "|20/04/2026||416", "SL/2|25/04/2026|590|590", "SL/4|26/04/2026|590|90"}, Cells(f.Detailgrid, 3, 5, 6, 8))
        Assert.Equal({"2596.00", "2096.00"}, {f.txtsumbill1.Text, f.txtsumpaid1.Text})
        Assert.Equal({"Select Party"}, TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub CancelledReportListsCancellationsInItsDateRange()
        Entries()
        Dim f As CancelledReport = TestUtil.Open(Of CancelledReport)()
        ' 28 to 28 April covers the cancellation's own date, while its memo date of 27-04 lies
        ' outside the range.
        Range(f.dtfromdate, f.dttodate, 28, 28)
        f.rdbtnsale.Checked = True
        f.btnshow.PerformClick()
        Assert.Equal({"1|XYZ Company|SL/3 1|27/04/2026|500.00|200.00|300.00|28/04/2026|Wrong party|admin"}, Cells(f.DataGridView, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9))
        Assert.Equal({"500.00", "200.00", "300.00"}, {f.txttotbillamt.Text, f.txttotpdamt.Text, f.txtbalamt.Text})
        ' With the same range there is no challan cancellation, so the message appears and the
        ' totals reset to 0.00.
        f.rdbtnchallan.Checked = True
        f.btnshow.PerformClick()
        Assert.Equal({"No records Found for this Period"}, TestUtil.Boxes)
        Assert.Equal("0.00", f.txttotbillamt.Text)
    End Sub

    <Fact>
    Public Sub SaleReprintShowsTheSaleAgainAndPrintsItToPreview()
        Entries()
        ' A discount of 16 is written straight into sale 1 so that the discount box has a value to
        ' check.
        db.SelectDataParams("Update SaleTableMain set DiscountAmount=? where SaleID=1", 16)
        Dim f As SaleReprint = TestUtil.Open(Of SaleReprint)()
        ' Showing with no party chosen is expected to give "Cash Memo Cannot be blank".
        f.btnshow.PerformClick()
        Type(f.cmbpartyid, "Ram Stores")
        Raise(f.cmbpartyid, "OnLostFocus", EventArgs.Empty)
        f.btnshow.PerformClick()
        Assert.Equal({"1|CEILING 48 INCH|2|500|1000|8414", "2|TABLE 16 INCH|1|200|200|8414"}, Cells(f.PrintINVGrid, 0, 1, 4, 5, 6, 15))
        ' The order value is 1416. The bill value is 1000 + 200 = 1200 before tax. SGST and CGST
        ' are each 90 + 18 = 108, and the discount is the 16 written above.
        Assert.Equal({"1416", "1200", "108", "108", "16"}, {f.txtorderamt.Text, f.txtbillvall.Text, f.txttotsgstamt.Text, f.txttotcgstamt.Text, f.txttotdiscamt.Text})
        Assert.NotEqual(0, PrintToPreview(f.btnPrint, f.Pdcreport))
        Assert.Equal({"Cash Memo Cannot be blank", "DialogForm", "PrintPreviewDialog"}, TestUtil.Boxes.Take(3))
    End Sub

    <Fact>
    Public Sub RupeesToWordSaysAmountsInIndianNumbering()
        ' Expected Indian grouping: 123456 is one lakh, twenty three thousand and so on, and
        ' 120500007 is twelve crore, five lakh, seven. An empty string reads as Zero, and the
        ' fraction is read as paise, so 0.75 gives "Zero and Seventy Five Paise".
        Assert.Equal({"Zero", "Zero and Seventy Five Paise", "One Thousand Four Hundred Sixteen and Fifty Paise", "One Lakh Twenty Three Thousand Four Hundred Fifty Six", "One Crore", "Twelve Crore Five Lakh Seven"},
                     {"", "0.75", "1416.5", "123456", "10000000", "120500007"}.Select(AddressOf rtoW.RupeesToWord1))
    End Sub

    Private Sub HiddenEntries()
        ' Adds cash vouchers of 5000 and 3000 on 10 April and 1200 on 22 April. It also adds
        ' challan CH/1 on 12-04, with 3 and 1 of the two products, plus a receipt detail for SL/1
        ' and a payment detail for INV-11 carrying UTR99.
        db.insrtledger(1, "Rent", 1)
        db.insrtledger(2, "Counter Sales", 1)
        db.insertCashTrans(1, 1, "2026/CV/0001", "10-04-2026", 1, 1, 2, 5000, "April rent", 1, "10-04-2026")
        db.insertCashTrans(2, 1, "2026/CV/0002", "10-04-2026", 1, 2, 1, 3000, "Counter", 1, "10-04-2026")
        db.insertCashTrans(3, 2, "2026/CV/0003", "22-04-2026", 1, 2, 1, 1200, "Counter", 1, "22-04-2026")
        db.insrtChallanmain(1, "CH/1", "12-04-2026", 1, 1, 0, 1, "12-04-2026")
        db.insrtChallandetail(1, 1, 1, 1, 1, 1, 1, 1, 3, "")
        db.insrtChallandetail(2, 1, 2, 1, 1, 2, 1, 1, 1, "")
        db.insrtChallanConsignor(1, 1, "ORD-5", "11-04-2026", "Truck", "12-04-2026", "Ravi", "", "")
        db.insrtReceiptDetailsTable(1, 1, 1, "SL/1", "10-04-2026", "10-04-2026", 1, 1, 2, "123456", "10-04-2026", "SBI", "", "01/01/1900", "", 1, "10-04-2026")
        db.insrtPaymentTable(1, 1, "INV-11", "05-04-2026", "05-04-2026", 1, 1, 1180, 1180, 0, 0, 1, "05-04-2026")
        db.insrtPaymentDetailsTable(1, 1, 1, "INV-11", "05-04-2026", "05-04-2026", 1, 1, 3, "", "01/01/1900", "", "UTR99", "05-04-2026", "", 1, "05-04-2026")
    End Sub

    Private Function Rows(ByVal g As DataGridView, ByVal ParamArray cols() As Integer) As String
        ' Joins all rows into one string, separated by " ; ", so a whole grid can be checked in
        ' one comparison.
        Return String.Join(" ; ", Cells(g, cols))
    End Function

    <Fact>
    Public Sub UpdtReportgroupMovesTheClickedReportToTheOtherCategory()
        Dim f As UpdtReportgroup = TestUtil.Open(Of UpdtReportgroup)()
        ' The row is found by its report name, so the test does not depend on where it sits in the
        ' grid.
        Dim row As Integer = f.DataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Sale Reports").Index
        ClickCell(f.DataGridView, row, 4)
        Assert.True(f.rdbtngeneral.Checked)
        f.rdbtngeneral.Checked = False
        ' Even with the general button unchecked before Add, the stored type is still expected to
        ' be Reports General.
        f.btnadd.PerformClick()
        Assert.Equal("Reports General", db.SelectData("Select ReportType from ReportNames where ReportName='Sale Reports'"))
        ClickCell(f.DataGridView, row, 4)
        f.rdbtnspecific.Checked = True
        f.btnadd.PerformClick()
        Assert.Equal("Reports Specific", db.SelectData("Select ReportType from ReportNames where ReportName='Sale Reports'"))
        ' The grid is expected to show the new type at the same row index.
        Assert.Equal("Sale Reports|Reports Specific", Cells(f.DataGridView, 1, 2)(row))
    End Sub

    <Fact>
    Public Sub ChallanReprintShowsTheChallanAndPrintsIt()
        Entries()
        HiddenEntries()
        Dim f As ChallanReprintGST = TestUtil.Open(Of ChallanReprintGST)()
        f.cmbchallnid.Text = ""
        ' Pulling with a blank challan number is expected to give "Memo Number Cannot be Blank".
        f.btnpull.PerformClick()
        Type(f.cmbchallnid, "CH/1")
        f.btnpull.PerformClick()
        ' The quantities 3 and 1 are the ones written by HiddenEntries.
        Assert.Equal("1|CEILING 48 INCH|3 ; 2|TABLE 16 INCH|1", Rows(f.PrintINVGrid, 0, 1, 4))
        Assert.Equal({"Ram Stores", "ORD-5", "Truck"}, {f.cmbpartyid.Text, f.txtorderno.Text, f.txtdespatchedthru.Text})
        Assert.NotEqual(0, PrintToPreview(f.btnPrint, f.Pdcreport))
        Assert.Equal({"Memo Number Cannot be Blank", "DialogForm", "PrintPreviewDialog"}, TestUtil.Boxes.Take(3))
    End Sub

    <Fact>
    Public Sub ChallanReportShowsChallansAndTheirItems()
        Entries()
        HiddenEntries()
        Dim f As ChallanReport = TestUtil.Open(Of ChallanReport)()
        ' 12 to 12 April is the only day holding CH/1.
        Range(f.dtfromdate, f.dttodate, 12, 12)
        f.btnshow.PerformClick()
        Assert.Equal("XYZ Company|Ram Stores|CH/1|12/04/2026", Rows(f.SummaryGrid, 1, 2, 3, 4))
        f.rdbtndetail.Checked = True
        f.btnshow.PerformClick()
        ' As in the other detail grids, the challan number appears only on the first line.
        Assert.Equal("CH/1|CEILING - 48 INCH|3 ; |TABLE - 16 INCH|1", Rows(f.Detailgrid, 2, 5, 6))
        f.rdbtnsummary.Checked = True
        ' 13 to 30 April holds no challan, and this message is the only one the test expects.
        Range(f.dtfromdate, f.dttodate, 13, 30)
        f.btnshow.PerformClick()
        Assert.Equal({"No Sale Records Found"}, TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub CashBookLedgersTotalsDebitsAndCreditsByLedgerAndPrints()
        HiddenEntries()
        Dim f As CashBookLedgers = TestUtil.Open(Of CashBookLedgers)()
        Range(f.dtfordate, f.dttodate, 1, 15)
        ' The first show, with neither option picked, is expected to give "Please select Any one
        ' option to show".
        f.btnshow.PerformClick()
        f.rdbtnsummary.Checked = True
        f.btnshow.PerformClick()
        ' Over 1 to 15 April, Counter Sales carries the 3000 debit and Rent the 5000 credit. The
        ' 22 April voucher lies outside this range.
        Assert.Equal("XYZ Company|Counter Sales|3000.00|00.00 ; XYZ Company|Rent|00.00|5000.00", Rows(f.DataGridView, 0, 1, 4, 5))
        Assert.Equal({"3000.00", "5000.00"}, {f.txtdbttotal.Text, f.txtcrdtotal.Text})
        f.rdbtndetail.Checked = True
        Range(f.dtfordate, f.dttodate, 1, 30)
        f.btnshow.PerformClick()
        ' 1 to 30 April adds the 1200 of 22-04, so debits become 3000 + 1200 = 4200.
        Assert.Equal({"4200.00", "5000.00"}, {f.txtdbttotal.Text, f.txtcrdtotal.Text})
        Assert.NotEqual(0, PrintToPreview(f.btnprint, f.Pdcreport))
        Assert.Equal("Please select Any one option to show", TestUtil.Boxes(0))
    End Sub

    <Fact>
    Public Sub ReceiptPaymentDetailsListsPaymentsAndReceipts()
        Entries()
        HiddenEntries()
        Dim f As ReceiptPaymentDetails = TestUtil.Open(Of ReceiptPaymentDetails)()
        ' With no option chosen, the payment side is expected.
        f.btnshow.PerformClick()
        Assert.Equal("Usha Distributors|INV-11|RTGS/NEFT|1180|UTR99", Rows(f.DataGridView, 1, 2, 4, 5, 9))
        f.rdbtnreceipts.Checked = True
        f.btnshow.PerformClick()
        Assert.Equal("Ram Stores|SL/1|Cheque|1000|123456|SBI", Rows(f.DataGridView, 1, 2, 4, 5, 6, 8))
    End Sub
End Class
