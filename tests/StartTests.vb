' The start: the login form, the demo period MainFrm_Load begins, and MainFrm's menu.
Public Class StartTests
    Private ReadOnly db As New clsDB

    Public Sub New()
        TestUtil.FreshDb()
    End Sub

    Private Function Login(ByVal name As String, ByVal pw As String) As Loginfrm
        ' The project's default instance, so each call works on the same login form.
        Dim f As Loginfrm = Global.Trader.My.MyProject.Forms.Loginfrm
        f.Show()
        f.txtloginname.Text = name
        f.txtpasswrd.Text = pw
        f.btnsubmit.PerformClick()
        ' Lets the modal-box timer run, so the login's message boxes are recorded and closed
        ' before the checks.
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub LoginRefusesUnknownNameWrongPasswordAndInactiveUser()
        ' The 0 argument makes this user inactive; the active clerk in the menu test gets -1.
        db.insrtUsr(2, "clerk", "pw", "Clerk", 0, 1)
        Login("nobody", "admin")
        Login("admin", "Admin")
        Login("clerk", "pw")
        ' Each refusal gives exactly one box, and none of them writes the LockTable row that a
        ' successful first login creates.
        Assert.Equal({"Invalid Login Name", "Password does not match", "User is Inactive"}, TestUtil.Boxes)
        Assert.Equal("0", db.SelectData("Select count(*) from LockTable"))
    End Sub

    <Fact>
    Public Sub FirstLoginStartsTheDemoAndTheNextOpensTheMainMenu()
        ' The first good login writes the demo period and says "Set to Work", but the login form
        ' stays up. Only the next login opens MainFrm, with 15 days left.
        Dim f As Loginfrm = Login("admin", "admin")
        Assert.Contains("Set to Work", TestUtil.Boxes)
        Assert.True(f.Visible)
        Assert.Equal("1", db.SelectData("Select count(*) from LockTable"))
        TestUtil.Boxes.Clear()
        Login("admin", "admin")
        Assert.StartsWith("Software is going to Expire in :15 Days", TestUtil.Boxes.Single())
        Assert.True(Global.Trader.My.MyProject.Forms.MainFrm.Visible)
        Assert.False(f.Visible)
    End Sub

    Private Iterator Function Items(ByVal list As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        ' Walks the menus depth first, parent before its children, keeping only Available items.
        ' Items hidden from the user are skipped along with everything under them.
        For Each item As ToolStripMenuItem In list.OfType(Of ToolStripMenuItem)().Where(Function(i) i.Available)
            Yield item
            For Each child As ToolStripMenuItem In Items(item.DropDownItems)
                Yield child
            Next
        Next
    End Function

    <Fact>
    Public Sub EveryVisibleMenuItemOpensItsFormAndItsCloseBringsTheMenuBack()
        ' The first login only starts the demo; the second, after the godowns exist, opens the
        ' menu.
        Login("admin", "admin")
        ' The godowns come first: Godown Transfer keeps the focus in an empty "From" godown.
        db.insrtGodown(1, "Main Godown", "Road 1", "111")
        db.insrtGodown(2, "Shop Godown", "Road 2", "222")
        Login("admin", "admin")
        Dim main As MainFrm = Global.Trader.My.MyProject.Forms.MainFrm
        ' Only leaf items open forms, and Quit would end the program. ToList fixes the list before
        ' any click can change the menus.
        For Each item As ToolStripMenuItem In Items(main.MenuStrip1.Items).Where(Function(i) i.DropDownItems.Count = 0 AndAlso i IsNot main.QUITToolStripMenuItem).ToList()
            TestUtil.Boxes.Clear()
            item.PerformClick()
            Application.DoEvents()
            Assert.True(main.Visible, item.Text & String.Join("|", TestUtil.Boxes))
            ' An item passes only when at least one box was recorded and no box mentions an
            ' exception.
            Assert.Equal(item.Text & ": opened", item.Text & ": " & If(TestUtil.Boxes.Count > 0 AndAlso Not TestUtil.Boxes.Any(Function(b) b.Contains("Exception")), "opened", String.Join("|", TestUtil.Boxes)))
        Next
    End Sub

    <Fact>
    Public Sub OtherUsersDoNotSeeTheAdministratorsMenus()
        Login("admin", "admin")
        db.insrtUsr(2, "clerk", "pw", "Clerk", -1, 1)
        Login("clerk", "pw")
        Dim main As MainFrm = Global.Trader.My.MyProject.Forms.MainFrm
        Assert.True(main.Visible, String.Join("|", TestUtil.Boxes))
        ' None of the listed administrator items is available to the clerk, while Masters still
        ' is.
        Assert.Equal(New String() {}, Items(main.MenuStrip1.Items).Where(Function(i) {main.USERSToolStripMenuItem, main.UPDATEREPORTCATEGORYToolStripMenuItem, main.DailyReportToolStripMenuItem, main.PROFITANDLOSSStatementToolStripMenuItem, main.CancelledReportsToolStripMenuItem}.Contains(i)).Select(Function(i) i.Text).ToArray())
        Assert.True(main.MASTERSToolStripMenuItem.Available)
    End Sub
End Class
