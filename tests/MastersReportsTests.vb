Imports System.Reflection

' The master, user and report forms of the first commit, opened as MainFrm opens them.
Public Class MastersReportsTests
    Private ReadOnly db As New clsDB

    Public Sub New()
        TestUtil.FreshDb()
        db.insrtLockTable(Today, Today.AddDays(15), Today)
    End Sub

    ' A click on a grid cell, or the user leaving a box, as the control itself raises it.
    Private Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' Typing into a combo box (under Mono, setting Text to the item already selected blanks it).
    Private Sub Type(ByVal c As ComboBox, ByVal text As String)
        c.SelectedIndex = -1
        c.Text = text
    End Sub

    Private Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer, Optional ByVal how As String = "OnCellClick")
        g.CurrentCell = g.Rows(row).Cells(col)
        Raise(g, how, New DataGridViewCellEventArgs(col, row))
    End Sub

    <Fact>
    Public Sub CompanyDetailsSavesTheEditedNameAddressGstAndState()
        Dim f As CompanyDetails = TestUtil.Open(Of CompanyDetails)()
        ClickCell(f.DataGridView, 0, 13)
        f.txtcompname.Text = ""
        f.btnsubmit.PerformClick()
        ClickCell(f.DataGridView, 0, 13)
        f.txtcompname.Text = "Ganga Traders"
        f.txtcompaddress.Text = "12 Park Street, Kolkata"
        f.txtcompGST.Text = "19ABCDE1234F1Z5"
        f.txtcompSTATE.Text = "Assam"
        f.btnsubmit.PerformClick()
        Dim r As DataRow = TestUtil.Rows("Select CompanyName, CompanyAddress, CompGST, CompSTATE, CompSTATECODE from CompanyMaster").Rows(0)
        Assert.Equal({"Ganga Traders", "12 Park Street, Kolkata", "19ABCDE1234F1Z5", "Assam", "19"}, r.ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal({"Do you want to Edit this record", "Company Name Cannot be Blank", "Do you want to Edit this record", "Company Details Updated Successfully"}, TestUtil.Boxes)
        Assert.Equal("Ganga Traders", f.DataGridView.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub CreateUsersAddsASecondUserWithEveryModuleAndEditsThePickedRow()
        Dim f As CreateUsers = TestUtil.Open(Of CreateUsers)()
        f.cmbcompid.SelectedIndex = 0
        f.txtpasswrd.Text = "pw"
        f.btnadd.PerformClick()
        f.txtloginname.Text = "clerk"
        f.txtemplname.Text = "Ram Das"
        f.btnadd.PerformClick()
        Assert.Equal("2|clerk|pw|Ram Das|-1|1", String.Join("|", TestUtil.Rows("Select Loginid, LoginName, LoginPassword, EmpName, YNActive, CompanyID from LoginTbl where Loginid=2").Rows(0).ItemArray))
        Assert.Equal("23|1|23|0", String.Join("|", TestUtil.Rows("Select count(*), min(ModuleID), max(ModuleID), sum(Allow_Add+Allow_Edit+Allow_View+Allow_Delete) from UserCntrlMaster where UserID=2").Rows(0).ItemArray))
        ClickCell(f.DataGridView, 1, 1, "OnCellDoubleClick")
        f.txtemplname.Text = "Ram Prasad Das"
        f.DataGridView.CurrentCell = f.DataGridView.Rows(0).Cells(1)
        f.btnadd.PerformClick()
        Assert.Equal("Ram Prasad Das", db.SelectData("Select EmpName from LoginTbl where Loginid=2"))
        Assert.Equal("Administrator", db.SelectData("Select EmpName from LoginTbl where Loginid=1"))
        Assert.Equal({"Please give a User Name to create new user", "Login Saved Successfully", "Do You want to Edit selected Record ?", "Login Updated Successfully"}, TestUtil.Boxes)
        Assert.Equal("Add", f.btnadd.Text)
    End Sub

    <Fact>
    Public Sub ChangePaswdRefusesAWrongOldPasswordAndChangesIt()
        Dim f As ChangePaswd = TestUtil.Open(Of ChangePaswd)()
        Type(f.cmbloginid, "admin")
        f.txtpasswrd.Text = "wrong"
        f.txtnewpsswd.Text = "secret"
        f.txtcnfpsswd.Text = "secret"
        f.btnsubmit.PerformClick()
        Assert.Equal("admin", db.SelectData("Select LoginPassword from LoginTbl where Loginid=1"))
        f.txtpasswrd.Text = "admin"
        f.btnsubmit.PerformClick()
        Assert.Equal("secret|admin", String.Join("|", TestUtil.Rows("Select LoginPassword, PrevPassword from LoginTbl where Loginid=1").Rows(0).ItemArray))
        Assert.Equal({"Prev Password does not match", "Password Changed Successfully"}, TestUtil.Boxes.Take(2))
    End Sub

    Private Sub EnterProduct(ByVal f As ProductMaster, ByVal grp As String, ByVal comp As String, ByVal prod As String, ByVal item As String, ByVal hsn As String, ByVal gst As String)
        Type(f.cmbgroupid, grp)
        Raise(f.cmbgroupid, "OnLostFocus", EventArgs.Empty)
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
        EnterProduct(f, "fan", "usha", "ceiling", "48 INCH", "", "18")
        EnterProduct(f, "fan", "usha", "ceiling", "48 INCH", "8414", "18")
        EnterProduct(f, "fan", "bajaj", "table", "16 INCH", Nothing, Nothing)
        Assert.Equal({"1|1|1|1|1|FAN|USHA|CEILING|48 INCH|8414|18", "2|1|2|1|1|FAN|BAJAJ|TABLE|16 INCH|8414|18"},
                     TestUtil.Rows("Select MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID, GroupName, ProductCompanyName, ProductName, ItemName, HSNCode, GSTPerc from ProductMaster order by MainProductID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ClickCell(f.DataGridView, 1, 14)
        ClickCell(f.DataGridView, 0, 1)
        Raise(f.cmbgroupid, "OnLostFocus", EventArgs.Empty)
        Raise(f.cmbcompid, "OnLostFocus", EventArgs.Empty)
        Type(f.cmbprodid, "ceiling dlx")
        Raise(f.cmbprodid, "OnLostFocus", EventArgs.Empty)
        f.txtgstperc.Text = "12"
        f.btnAdd.PerformClick()
        Assert.Equal({"1|CEILING DLX|48 INCH|12", "2|TABLE|16 INCH|18"}, TestUtil.Rows("Select MainProductID, ProductName, ItemName, GSTPerc from ProductMaster order by MainProductID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        Assert.Equal({"HSN Code Cannot be Blank", "Product Created Successfully", "Product Created Successfully", "Do you want to Edit this record", "Only Benchmark, Name of Product and YNActive can be changed", "Product Update Successfully"}, TestUtil.Boxes)
    End Sub
End Class
