' The rules of the database stand-in that every job rests on, through the program's own clsDB/clsComn.
Public Class StandInTests
    Private ReadOnly db As New clsDB

    Public Sub New()
        TestUtil.FreshDb()
    End Sub

    <Fact>
    Public Sub DatesWrittenAsParametersCompareAndFormatAsInAccess()
        ' Date text arrives in the forms' several shapes; a time part keeps a date above that day.
        db.insrtLockTable("2026-12-15", "20-12-2026 10:20:30", "15/12/2026")
        ' "2026-12-15" and "15/12/2026" are both read as 15 December. The # literals are month
        ' first.
        Assert.Equal("1", db.SelectData("Select count(*) from LockTable where StartDate = #12/15/2026# and OrgStartDate = #12/15/2026#"))
        Assert.Equal("1", db.SelectData("Select count(*) from LockTable where StartDate >= #12/15/2026# and StartDate <= #12/15/2026#"))
        ' The time part puts LastDate after midnight of 20 December, so the <= test fails.
        Assert.Equal("0", db.SelectData("Select count(*) from LockTable where LastDate <= #12/20/2026#"))
        ' Formatting with a pattern turns the stored date back into day-first text.
        Assert.Equal("20/12/2026", db.SelectData("Select format(LastDate,""dd/MM/yyyy"") from LockTable"))
        Assert.IsType(Of Date)(TestUtil.Rows("Select StartDate from LockTable").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TextJoinsQuotesAndAggregates()
        db.insrtProduct(1, 1, 1, 1, 1, "Fans", "Usha", "Ceiling", "48 inch", 5, -1, 1, "15/12/2026", "8414", 18)
        db.insrtProduct(2, 1, 1, 1, 2, "Fans", "Usha", "Ceiling", "O'Brien 36", 5, -1, 1, "15/12/2026", "8414", 18)
        Assert.Equal("Ceiling - 48 inch - Usha - Fans", db.SelectData("Select (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) from ProductMaster where MainProductID=1"))
        ' The doubled quote stands for one apostrophe, and the match ignores case: 'o''brien 36'
        ' finds "O'Brien 36".
        Assert.Equal("2", db.SelectData("Select MainProductID from ProductMaster where ItemName='o''brien 36'"))
        ' first and last follow the order of insertion here: product 1 first, product 2 last.
        Assert.Equal("48 inch", db.SelectData("Select first(ItemName) from ProductMaster"))
        Assert.Equal("O'Brien 36", db.SelectData("Select last(ItemName) from ProductMaster"))
        ' The number is compared as text after cstr; 1 + 2 = 3.
        Assert.Equal("3", db.SelectData("Select Sum(MainProductID) from ProductMaster where cstr(GroupID)='1'"))
        Assert.Equal(db.SelectData("Select CompanyName from CompanyMaster"), db.getcompname(1))
    End Sub
End Class
