' The master forms MainFrm opens: each saves what it says, and the forms that read it show it.
Public Class MasterFormsTests
    ''' <summary>
    ''' Used only to insert the offer products and the credit parties directly.
    ''' </summary>
    Private ReadOnly db As New clsDB

    Public Sub New()
        TestUtil.FreshDb()
    End Sub

    ''' <summary>
    ''' Raises the grid's protected OnCellDoubleClick for column 1 of the given row. In these forms
    ''' this loads that row for editing, and the next add then asks before it updates the record.
    ''' </summary>
    Private Shared Sub DoubleClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    Private Shared Function Items(ByVal cmb As ComboBox) As String()
        ' GetItemText returns each item's shown text, using the combo's DisplayMember when one is
        ' set.
        Return Enumerable.Range(0, cmb.Items.Count).Select(Function(i) cmb.GetItemText(cmb.Items(i))).ToArray()
    End Function

    Private Shared Function Lines(ByVal sql As String) As String()
        ' Joins each row's values with spaces. A Boolean from the database shows as True or False,
        ' and a stored flag of −1 shows as −1.
        Return TestUtil.Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    Private Shared Sub Login(ByVal name As String, ByVal pw As String)
        ' Uses the project's default Loginfrm instance, the one that MainFrm's menu checks run
        ' against.
        Dim f As Loginfrm = Global.Trader.My.MyProject.Forms.Loginfrm
        f.Show()
        f.txtloginname.Text = name
        f.txtpasswrd.Text = pw
        f.btnsubmit.PerformClick()
        ' Lets queued window messages run before the test goes on.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Allowpermission_GrantedUserOpensTheFormOthersAreRefused()
        Login("admin", "admin")                                   ' first login starts the demo period
        Dim u = TestUtil.Open(Of CreateUsers)()
        u.txtloginname.Text = "CLERK" : u.txtpasswrd.Text = "pw"
        ' CLERK is the second user, so it is picked below by SelectedValue 2.
        u.btnadd.PerformClick()
        Dim f = TestUtil.Open(Of Allowpermission)()
        ' Submitting before a login is chosen is refused.
        f.btnsubmit.PerformClick()
        f.cmbloginid.SelectedValue = 2
        f.DataGridView.Rows(2).Cells("AllowAdd").Value = True    ' module 3, Godown Master
        f.DataGridView.Rows(2).Cells("AllowView").Value = True
        f.btnsubmit.PerformClick()
        Assert.Equal({"Please select a Login Name", "Permission Updated Successfully"}, TestUtil.Boxes.Skip(TestUtil.Boxes.Count - 2))
        ' Only module 3 has any flag set. The checked boxes are stored as −1 and the unchecked
        ' ones as 0.
        Assert.Equal({"3 -1 0 -1 0"}, Lines("Select ModuleID, Allow_Add, Allow_Edit, Allow_View, Allow_Delete from UserCntrlMaster where UserID=2 and (Allow_Add<>0 or Allow_Edit<>0 or Allow_View<>0 or Allow_Delete<>0)"))
        Login("CLERK", "pw")
        TestUtil.Boxes.Clear()
        Dim main As MainFrm = Global.Trader.My.MyProject.Forms.MainFrm
        main.EnterInitialRateToolStripMenuItem.PerformClick()     ' CREATE GODOWN
        ' The only box recorded is the name of the opened form, so the granted menu item opens its
        ' form without a refusal.
        Assert.Equal({"GodownMaster"}, TestUtil.Boxes)
        main.UPDATEVATToolStripMenuItem.PerformClick()           ' IGST MASTER
        Assert.Contains("You Do Not Have the Requisite Permission", TestUtil.Boxes)
    End Sub

    <Fact>
    Public Sub GodownMaster_AddsAndEditsGodowns_DamageEntryListsThem()
        Dim f = TestUtil.Open(Of GodownMaster)()
        f.btnadd.PerformClick()
        ' The first add only clears the fields. MAIN is saved twice over: the first time it is
        ' saved, and the second time it is refused as already existing.
        For Each name In {"MAIN", "BACK", "MAIN"}
            f.txtgodownname.Text = name : f.txtgodownaddress.Text = name & " ROAD" : f.txtgodownphone.Text = "123"
            f.btnadd.PerformClick()
        Next
        f.btncancel.PerformClick()
        ' Row 0 holds BACK, because the grid is ordered by name.
        DoubleClickRow(f.DataGridView, 0)                          ' BACK: the grid is ordered by name
        f.txtgodownname.Text = "STORE"
        f.btnadd.PerformClick()
        Assert.Equal({"Godown Name Cannot be blank", "Godown Saved Successfully", "Godown Saved Successfully", "Godown Name Already Exists", "Do You want to Edit selected Record ?", "Godown Updated Successfully"}, TestUtil.Boxes)
        ' The rename keeps godown 2's id, address and phone, and changes only its name.
        Assert.Equal({"1 MAIN MAIN ROAD 123", "2 STORE BACK ROAD 123"}, Lines("Select * from GodownMaster order by GodownID"))
        Assert.Equal({"MAIN", "STORE"}, Items(TestUtil.Open(Of DamageItemAdd)().cmbgodownid))
    End Sub

    <Fact>
    Public Sub VatMaster_AddsRatesAndDeactivatesOne_PurchaseOffersTheActiveOnes()
        Dim f = TestUtil.Open(Of VatMaster)()
        ' An empty percent is refused, 3 and 40 are saved, and 5 is refused as already existing.
        For Each perc In {"", "3", "40", "5"}
            f.txtigstperc.Text = perc
            f.btnadd.PerformClick()
        Next
        ' Row 6 holds 40, after the five rates in a fresh database and the 3 just saved.
        DoubleClickRow(f.DataGridView, 6)                          ' 40
        f.chkactive.Checked = False
        f.btnadd.PerformClick()
        Assert.Equal({"Please give a proper IGST %", "IGST Saved Successfully", "IGST Saved Successfully", "IGST % Already Exists", "Do You want to Edit selected Record ?", "IGST Updated Successfully"}, TestUtil.Boxes)
        ' The new rates take ids 6 and 7, after the five rates already present.
        Assert.Equal({"6 3 True", "7 40 False"}, Lines("Select IGSTTaxID, IGSTTaxPerc, Active from IGSTMASTER where IGSTTaxID > 5"))
        ' The purchase form lists only active rates in id order, so 40 drops out once it is
        ' deactivated.
        Assert.Equal({"0", "5", "12", "18", "28", "3"}, Items(TestUtil.Open(Of PurchaseEntryAdd)().cmbigstid))
    End Sub

    <Fact>
    Public Sub Aboutus_ShowsTheHeaderDeveloperPhoneAndEmail()
        Dim f = TestUtil.Open(Of Aboutus)()
        ' The four labels go into one array, so one assertion checks them all.
        Assert.Equal({"Trader", "Contact : Trader Developers", "Phone : 000-0000000", "email : support@example.com"}, {f.lblproduct.Text, f.lbldeveloper.Text, f.lblphone.Text, f.lblemail.Text})
    End Sub

    <Fact>
    Public Sub OfferForm_SavesAndEditsOffersForProducts()
        db.insrtProduct(1, 1, 1, 1, 1, "SOAP", "ACME", "BAR", "100G", 0, -1, 1, "01/04/2026", "3401", 18)
        db.insrtProduct(2, 1, 1, 1, 2, "SOAP", "ACME", "BAR", "200G", 0, -1, 1, "01/04/2026", "3401", 18)
        Dim f = TestUtil.Open(Of OfferForm)()
        ' The first add clears the fields. The second is refused until a product is chosen from
        ' the list.
        f.btnadd.PerformClick()
        f.cmbfullproduct.SelectedValue = 1 : f.cmboffertype.SelectedIndex = 0 : f.txtcriteriaqty.Text = "10" : f.txtqty.Text = "1"
        f.btnadd.PerformClick()
        f.cmbfullproduct.SelectedValue = 2 : f.cmboffertype.SelectedIndex = 1 : f.txtcriteriaqty.Text = "5" : f.chkdiscount.Checked = True : f.txtdiscperc.Text = "2.5"
        f.btnadd.PerformClick()
        DoubleClickRow(f.DataGridView, 0)
        f.txtqty.Text = "2" : f.chkactive.Checked = False
        f.btnadd.PerformClick()
        Assert.Equal({"Product has to be taken from List", "Offer Saved Successfully", "Offer Saved Successfully", "Do You want to Edit selected Record ?", "Offer Updated Successfully"}, TestUtil.Boxes)
        ' Editing the first offer changes only its quantity and its active flag. The second offer
        ' is a discount with no free quantity.
        Assert.Equal({"1 1 1 1 1 Free Quantity 10 2 False 0 False", "2 2 2 2 1 Discount 5 0 True 2.5 True"}, Lines("Select OfferSettingsID, MainProductID, ProductItemID, TypeofOfferID, CreatedBy, OfferType, CriteriaQty, Quantity, YNDiscount, DiscountPerc, YNACtive from BundleOfferSettings order by OfferSettingsID"))
        ' The grid joins the product's four name parts in the order they were inserted.
        Assert.Equal("SOAP - ACME - BAR - 100G", f.DataGridView.Rows(0).Cells("ProdName").Value)
    End Sub

    <Fact>
    Public Sub CreditLimitUpdate_SavesAmountAndDaysPerParty_AndShowsThemAgain()
        db.insrtsellerparty(1, 1, "RAM STORES", "", "", "", "", "")
        db.insrtsellerparty(2, 1, "SHYAM TRADERS", "", "", "", "", "")
        Dim f = TestUtil.Open(Of CreditLimitUpdate)()
        f.cmbpartyid.SelectedValue = 1 : f.txtcreditamt.Text = "5000"
        ' A credit amount without credit days is refused.
        f.btnsubmit.PerformClick()
        f.cmbpartyid.SelectedValue = 1 : f.txtcreditamt.Text = "5000" : f.txtcreditdays.Text = "30"
        f.btnsubmit.PerformClick()
        f.cmbpartyid.SelectedValue = 2 : f.txtcreditamt.Text = "1000" : f.txtcreditdays.Text = "15"
        f.btnsubmit.PerformClick()
        f.cmbpartyid.SelectedValue = 1
        ' Choosing a party that already has a limit loads it: the button reads Update and the
        ' amount shows two decimals.
        Assert.Equal({"Update", "5000.00", "30"}, {f.btnsubmit.Text, f.txtcreditamt.Text, f.txtcreditdays.Text})
        f.txtcreditamt.Text = "7500" : f.txtcreditdays.Text = "45"
        f.btnsubmit.PerformClick()
        Assert.Equal({"Please give proper Credit Amount and Credit Days", "Credit Limit Saved Successfully", "Credit Limit Saved Successfully", "Credit Limit Saved Successfully"}, TestUtil.Boxes)
        ' The update rewrites party 1's row in place, so there is still one row for each party.
        Assert.Equal({"1 1 7500 45", "2 2 1000 15"}, Lines("Select * from SellerCreditLimit order by SellerCreditID"))
    End Sub

    <Fact>
    Public Sub ParamterMaster_SavesDiscountTypeAndPrinterSetup()
        Dim f = TestUtil.Open(Of ParamterMaster)()
        ' A new parameter form starts with the percentage discount type chosen.
        Assert.True(f.rdbtnperc.Checked)
        f.txtprintersetup.Text = ""
        ' An empty printer setup is refused.
        f.btnsubmit.PerformClick()
        f.rdbtnabs.Checked = True : f.txtprintersetup.Text = "2"
        f.btnsubmit.PerformClick()
        Assert.Equal({"Please give Company and Printer Setup", "Parameters Saved Successfully"}, TestUtil.Boxes)
        Assert.Equal({"1 2 2"}, Lines("Select CompanyID, DiscountType, PrinterSetup from ParameterMaster"))
        f = TestUtil.Open(Of ParamterMaster)()
        ' CObj makes both elements Object, so the array can hold a Boolean and a String. Reopening
        ' the form shows the saved choices.
        Assert.Equal({True, "2"}, {CObj(f.rdbtnabs.Checked), f.txtprintersetup.Text})
    End Sub

    <Fact>
    Public Sub CashMain_SavesTheOpeningBalance_CashBookStartsFromIt()
        Dim f = TestUtil.Open(Of CashMain)()
        ' Submitting with no amount is refused.
        f.btnsubmit.PerformClick()
        f.txtcashinhand.Text = "2500"
        f.btnsubmit.PerformClick()
        f.txtcashinhand.Text = "3000"
        f.btnsubmit.PerformClick()
        Assert.Equal({"Please give the Cash Opening Balance", "Cash Opening Balance Saved", "Cash Opening Balance Saved"}, TestUtil.Boxes)
        ' The second save overwrites the first: there is one CashMaster row, holding 3000.
        Assert.Equal({"1 1 3000 1"}, Lines("Select CashID, CompanyID, CashInHand, CreatedBy from CashMaster"))
        ' The cash book takes its opening balance from the saved amount, shown with two decimals.
        Assert.Equal("3000.00", TestUtil.Open(Of CashBookEntry)().txtopeningbal.Text)
    End Sub
End Class
