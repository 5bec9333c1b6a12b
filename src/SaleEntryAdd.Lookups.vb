' Runs the data-entry flow of a sale form: Enter or Tab on each field moves focus along a fixed
' chain, and product, party and IGST fields are checked against the database when they are
' confirmed or lose focus. Product confirmation fills the hidden id, HSN and GST fields and the
' current stock for the chosen godown, and verify later rejects the item if that stock was not
' found. loadcombo binds the party, product, godown, IGST and state lists. getorderno builds the
' memo number from the sale date's year and a bill series. clearall and clearitmadd reset the form
' and the item row, so Load and Cancel call them before a new sale starts.
Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Tab move focus along a fixed chain: GST number, state, state code, godown,
    ''' product, unit price, quantity, and then the Add button. These handlers run on KeyDown, not
    ''' on text changes.
    ''' </summary>
    Private Sub txtgstno_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtgstno.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                cmbstate.Focus()
        End Select
    End Sub

    Private Sub cmbstate_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbstate.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                txtstatecode.Focus()
        End Select
    End Sub

    Private Sub txtstatecode_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtstatecode.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                cmbgodownid.Focus()
        End Select
    End Sub

    Private Sub cmbgodownid_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbgodownid.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                ' SelectedValue is copied only when the combo shows text, so a blank godown leaves
                ' the earlier id in place; focus still moves on.
                If cmbgodownid.Text <> "" Then
                    txtgodownid.Text = cmbgodownid.SelectedValue
                End If
                cmbprodname.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Product confirmation by keyboard repeats the LostFocus lookup below, and then moves focus to
    ''' the unit price in every case.
    ''' </summary>
    Private Sub cmbprodname_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbprodname.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                Dim sqlsr As String
                If cmbprodname.Text <> "" Then

                    ' The typed text must equal the same " - "-joined expression that loadcombo
                    ' uses for the ProdName display column, so only text that matches an active
                    ' list entry counts; single quotes are doubled to keep the SQL literal intact.
                    sqlsr = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
                    Dim Count As Double
                    Count = db.SelectData(sqlsr)
                    If Count > 0 Then

                        Dim dt As DataTable
                        sqlsr = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                        sqlsr += " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
                        sqlsr += " From ProductMaster"
                        ' The full row is fetched by the combo's SelectedValue, not by the typed
                        ' text, so it relies on the list selection matching the text checked
                        ' above.
                        sqlsr += " WHERE MainProductID=" & cmbprodname.SelectedValue
                        sqlsr += " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                        dt = cmn.load_datatable(sqlsr)
                        txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
                        txtgodownid.Text = cmbgodownid.SelectedValue
                        txtgroupid.Text = dt.Rows(0)("GroupID").ToString
                        txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString
                        txtproductid.Text = dt.Rows(0)("ProductID").ToString
                        txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString
                        txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
                        txtgstpercfull.Text = dt.Rows(0)("GSTPerc").ToString

                        txthsncode.Text = dt.Rows(0)("HSNCode").ToString
                        ' Price starts at 0 for each newly chosen product, so the pre-GST rate
                        ' below always comes out 0 here. The formula strips the GST included in a
                        ' price: with price 118 and GST 18 it gives 118 - 118*18/118 = 100.
                        txtmrp.Text = 0
                        txtpregstrate.Text = Val(txtmrp.Text) - Val(txtmrp.Text) * Val(txtgstpercfull.Text) / (100 + Val(txtgstpercfull.Text))

                        ' Stock is keyed on office, godown, group, product company, product and
                        ' item together; a missing row for any of these means no stock record.
                        sqlsr = "Select count(StockID) from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                        sqlsr += " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                        Count = db.SelectData(sqlsr)
                        ' Stock is read into an Integer, so a fractional stored stock value is
                        ' rounded before it is shown.
                        If Count > 0 Then
                            Dim Stock As Integer
                            sqlsr = "Select StockValue from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                            sqlsr += " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                            Stock = db.SelectData(sqlsr)
                            txtcurrstock.Text = Stock
                            txtcurrstock.BackColor = Color.White
                        Else
                            ' A red background flags the missing stock record, and verify checks
                            ' that colour to block the item from being added.
                            MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
                            txtcurrstock.Text = ""
                            txtcurrstock.BackColor = Color.Red
                        End If
                        txtmrp.Focus()
                    Else
                        MsgBox("Product has to be taken from List")
                    End If
                End If
                ' Focus moves to the price even when the product was blank or rejected.
                txtmrp.Focus()
        End Select
    End Sub
    Private Sub txtmrp_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtmrp.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                txtqty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' One handler is bound to both TextChanged and KeyDown. Only KeyDown supplies KeyEventArgs, so
    ''' text changes exit at once.
    ''' </summary>
    Private Sub txtqty_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtqty.TextChanged, txtqty.KeyDown
        If TypeOf e IsNot KeyEventArgs Then Exit Sub
        Select Case CType(e, KeyEventArgs).KeyCode
            Case Keys.Tab, Keys.Enter
                ' itemcalc runs only for a non-blank numeric quantity, but the Add button is
                ' clicked either way, so the Add path must handle an invalid quantity itself.
                If txtqty.Text <> "" And IsNumeric(txtqty.Text) Then
                    itemcalc()
                End If
                btnAdd.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Checks the IGST text against the active IGST master when the combo loses focus and sets the
    ''' IGST check box to match.
    ''' </summary>
    Private Sub cmbigstid_LostFocus(sender As System.Object, e As System.EventArgs) Handles cmbigstid.LostFocus
        Dim igstPerc As Double
        ' Val reads only the leading number, so "18abc" passes this test as 18. TryParse then
        ' rejects it, which shows the not-in-master message.
        If Val(cmbigstid.Text) > 0 Then
            ' The percentage is parsed and written back with the invariant culture, so the SQL
            ' always uses a dot as decimal separator whatever the machine's regional settings are.
            If Double.TryParse(cmbigstid.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, igstPerc) AndAlso db.SelectData("Select count(IGSTTaxPerc) from igstmaster where IGSTTaxPerc=" & igstPerc.ToString(Globalization.CultureInfo.InvariantCulture) & " and Active=-1") > 0 Then
                chkYNIGST.Checked = True
            Else
                MsgBox("This IGST Does not exist in Master")
                chkYNIGST.Checked = False
            End If
        Else
            chkYNIGST.Checked = False
        End If
        ' itemcalc runs on every exit from the combo, including blank or rejected values, so the
        ' item totals follow the check box state just set.
        itemcalc()
    End Sub

    ''' <summary>
    ''' Access needs at least one of the four permission kinds for module 12 to return -1; otherwise
    ''' the form closes straight away and control returns to MainFrm.
    ''' </summary>
    Private Sub SaleEntryAdd_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader
        Moduleid = 12
        ' Or, not OrElse, is used, so all four permission queries run even when the first one
        ' already grants access.
        If (db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1) Then
            chk = 1
            Me.Text = db.getheader
            loadcombo()
            getorderno()
            clearall()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancel resets the form and reloads the lists. The memo number is then rebuilt from the
    ''' current sale date and bill series.
    ''' </summary>
    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        clearall()
        loadcombo()
        getorderno()
    End Sub

    ''' <summary>
    ''' The form closes first, then the user and office ids are handed to MainFrm before it is shown
    ''' again.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Full reset: item fields first, then the new-party flag and discount mode, then all blanked
    ''' group boxes, the grid and the money totals (shown as 0.00), and finally the lists are
    ''' rebound.
    ''' </summary>
    Private Sub clearall()
        clearitmadd()
        ' newparty goes back to 0 here. The party LostFocus handler sets it to -1 when the typed
        ' name is not on file for this office.
        newparty = 0
        rdbtnperc.Checked = True

        txtdiscfig.Text = 0
        txtgstpercfull.Text = ""
        txtdiscamt.Text = 0
        cmn.Blank(GroupBox1)
        cmn.Blank(GroupBox3)
        cmn.Blank(GroupBox5)
        DataGridView.Rows.Clear()
        txtsaletotalvalue.Text = Format(Val(0), "0.00")
        txtpayableamt.Text = Format(Val(0), "0.00")
        txtamountpaid.Text = Format(Val(0), "0.00")

        txtbalanceamt.Text = Format(Val(0), "0.00")
        loadcombo()

    End Sub

    ''' <summary>
    ''' Clears only the current item row, puts the Add button back to "Add" and rebinds the IGST
    ''' list, so items already in the grid are kept.
    ''' </summary>
    Private Sub clearitmadd()
        txtprdtyp.Text = ""
        cmbprodname.Text = ""
        txtgroupid.Text = ""
        txtcompid.Text = ""
        txtproductid.Text = ""
        txtproditmid.Text = ""
        txtprodmainid.Text = ""
        txtcurrstock.Text = ""
        txtqty.Text = ""
        txtmrp.Text = ""
        txtitmtotal.Text = ""
        txthsncode.Text = ""
        txtsgstperc.Text = ""
        txtsgstamt.Text = ""
        txtcgstperc.Text = ""
        txtcgstamt.Text = ""
        txtgstfrstperc.Text = ""
        txtcurrstock.BackColor = Color.White
        txtpregstrate.Text = ""
        txtbillvalue.Text = ""
        chkYNIGST.Checked = False
        btnAdd.Text = "Add"
        cmbigstid.DataSource = cmn.load_datatable("Select IGSTTaxPerc, IGSTTaxID from IGSTMASTER where Active=-1 order by IGSTTaxID")
        cmbigstid.DisplayMember = "IGSTTaxPerc"
        cmbigstid.ValueMember = "IGSTTaxID"
    End Sub

    ''' <summary>
    ''' Rebinds every lookup combo from the database. Party, product and state text is then cleared,
    ''' so nothing looks chosen until the user picks an entry.
    ''' </summary>
    Private Sub loadcombo()
        Dim sql As String
        sql = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        Dim dtParty As DataTable
        dtParty = cmn.load_datatable(sql)
        cmbpartyid.DataSource = dtParty
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        cmbpartyid.Text = ""

        ' ProdName joins product, item, company and group with " - "; the product lookups and
        ' verify compare the typed text against this same expression.
        sql = "SELECT MainProductID, (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) AS ProdName"
        sql += " From ProductMaster"
        sql += " WHERE YNActive = -1 "
        sql += " ORDER BY (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName)"
        Dim dtProduct As DataTable
        dtProduct = cmn.load_datatable(sql)
        cmbprodname.DataSource = dtProduct
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        cmbprodname.Text = ""

        Dim dtGodown As DataTable
        dtGodown = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dtGodown
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"

        sql = "Select IGSTTaxPerc, IGSTTaxID from IGSTMASTER where Active=-1 order by IGSTTaxID"
        cmbigstid.DataSource = cmn.load_datatable(sql)
        cmbigstid.DisplayMember = "IGSTTaxPerc"
        cmbigstid.ValueMember = "IGSTTaxID"

        sql = "Select Distinct PartyState from SellerPartyMaster order by PartyState"
        cmbstate.DataSource = cmn.load_datatable(sql)
        cmbstate.DisplayMember = "PartyState"
        cmbstate.ValueMember = "PartyState"
        cmbstate.Text = ""
    End Sub

    ''' <summary>
    ''' The memo number takes the form year/prefix/number, with the number padded to four digits (7
    ''' becomes 0007, 12345 stays 12345), using bill series 1.
    ''' </summary>
    Private Sub getorderno()
        Dim Billnumber As Integer
        Dim Yr As Integer
        Billnumber = db.getBillnumber(1)
        ' January to March count toward the year before, so a February sale takes the previous
        ' year and a May sale keeps its own. dtsaledate must hold a text that Convert.ToDateTime
        ' can parse.
        If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
            Yr = Year(Convert.ToDateTime(dtsaledate.Text))
            Yr = Yr - 1
        Else
            Yr = Year(Convert.ToDateTime(dtsaledate.Text))
        End If
        txtcashmemno.Text = CStr(Yr) + "/" + db.getprefix(1) + "/" + Format(Val(Billnumber), "0000")
    End Sub

    ''' <summary>
    ''' Same memo-number format as getorderno. An argument of 1 uses bill series 1, and any other
    ''' value uses series 7 for both the number and the prefix.
    ''' </summary>
    Private Sub getrevisedOrderNo(ByVal GetOrderforWhat As Integer)
        'Get New Order No
        Dim Billnumber As Integer
        Dim Yr As Integer
        If GetOrderforWhat = 1 Then
            Billnumber = db.getBillnumber(1)
            If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
                Yr = Year(Convert.ToDateTime(dtsaledate.Text))
                Yr = Yr - 1
            Else
                Yr = Year(Convert.ToDateTime(dtsaledate.Text))
            End If
            txtcashmemno.Text = CStr(Yr) + "/" + db.getprefix(1) + "/" + Format(Val(Billnumber), "0000")
        Else
            Billnumber = db.getBillnumber(7)
            If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
                Yr = Year(Convert.ToDateTime(dtsaledate.Text))
                Yr = Yr - 1
            Else
                Yr = Year(Convert.ToDateTime(dtsaledate.Text))
            End If
            txtcashmemno.Text = CStr(Yr) + "/" + db.getprefix(7) + "/" + Format(Val(Billnumber), "0000")
        End If
    End Sub

    ''' <summary>
    ''' Runs when the party combo loses focus. A name found for the current office fills the
    ''' address, contact, state, state code and GST fields and shows the party's outstanding amount.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbpartyid.LostFocus
        ' And, not AndAlso, is used, so the count query runs even when the combo is empty. The
        ' match is on party name and office id, with quotes doubled.
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
            Dim dtParty As DataTable
            dtParty = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text)
            ' The first matching row's id is written back to SelectedValue, so the receipt queries
            ' below use the party that was found by name.
            cmbpartyid.SelectedValue = dtParty.Rows(0)("SellerPartyID")
            txtpartyaddress.Text = dtParty.Rows(0)("PartyAddress").ToString
            txtcontactno.Text = dtParty.Rows(0)("PartyContactNo").ToString
            cmbstate.Text = dtParty.Rows(0)("PartyState").ToString
            txtstatecode.Text = dtParty.Rows(0)("StateCode").ToString
            txtgstno.Text = dtParty.Rows(0)("PartyGSTNo").ToString
            ' cmbstate_AfterUpdate runs only after the state and state code fields have been
            ' filled from the party row.
            cmbstate_AfterUpdate(Nothing, e)
            Dim outstandingamt As Double = 0
            Dim instandingamt As Double = 0
            Dim Str As String
            Str = "select count(SellerPartyid) FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
            If db.SelectData(Str) > 0 Then
                Str = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                Str += " FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                Dim dt As DataTable
                dt = cmn.load_datatable(Str)
                If dt.Rows.Count > 0 Then
                    ' Outstanding is total billed minus paid plus discount. For example, 5000
                    ' billed, 3000 paid and 500 discount gives 5000 - (3000 + 500) = 1500.
                    outstandingamt = dt.Rows(0)("SumOfGrandtotalAmount").ToString - (Val(dt.Rows(0)("SumOfPaidAmount").ToString) + Val(dt.Rows(0)("SumOfDiscountAmt").ToString))
                End If
                instandingamt = outstandingamt
                txtoutstanding.Text = Format(Val(instandingamt), "0.00")
            Else
                instandingamt = Val(0)
                txtoutstanding.Text = Format(Val(instandingamt), "0.00")
            End If
        Else
            ' An unknown name marks a new party and keeps whatever address and contact details are
            ' already typed.
            newparty = -1
        End If
    End Sub

    ''' <summary>
    ''' Keeps the hidden godown id in step with the combo whenever focus leaves it.
    ''' </summary>
    Private Sub cmbgodownid_LostFocus(sender As Object, e As System.EventArgs) Handles cmbgodownid.LostFocus
        txtgodownid.Text = cmbgodownid.SelectedValue
    End Sub

    ''' <summary>
    ''' Runs when the product combo loses focus and does the same lookup as the Enter/Tab handler
    ''' above: it fills the id, GST and HSN fields, resets the price to 0 and loads the stock for
    ''' the selected godown.
    ''' </summary>
    Private Sub cmbprodname_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbprodname.LostFocus
        Dim sqlsr As String
        If cmbprodname.Text <> "" Then

            sqlsr = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
            Dim Count As Double
            Count = db.SelectData(sqlsr)
            If Count > 0 Then

                Dim dt As DataTable
                sqlsr = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                sqlsr += " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
                sqlsr += " From ProductMaster"
                sqlsr += " WHERE MainProductID=" & cmbprodname.SelectedValue
                sqlsr += " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                dt = cmn.load_datatable(sqlsr)
                txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
                txtgodownid.Text = cmbgodownid.SelectedValue
                txtgroupid.Text = dt.Rows(0)("GroupID").ToString
                txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString
                txtproductid.Text = dt.Rows(0)("ProductID").ToString
                txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString
                txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
                txtgstpercfull.Text = dt.Rows(0)("GSTPerc").ToString

                txthsncode.Text = dt.Rows(0)("HSNCode").ToString
                txtmrp.Text = 0
                txtpregstrate.Text = Val(txtmrp.Text) - Val(txtmrp.Text) * Val(txtgstpercfull.Text) / (100 + Val(txtgstpercfull.Text))

                sqlsr = "Select count(StockID) from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                sqlsr += " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                Count = db.SelectData(sqlsr)
                If Count > 0 Then
                    Dim Stock As Integer
                    sqlsr = "Select StockValue from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                    sqlsr += " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                    Stock = db.SelectData(sqlsr)
                    txtcurrstock.Text = Stock
                    txtcurrstock.BackColor = Color.White
                Else
                    MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
                    txtcurrstock.Text = ""
                    txtcurrstock.BackColor = Color.Red
                End If
                txtmrp.Focus()
            Else
                MsgBox("Product has to be taken from List")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 if any check fails and 0 otherwise. Every check runs, so one call can show
    ''' several messages.
    ''' </summary>
    Private Function verify()
        Dim countErr As Integer = 0
        Dim sqlsr As String

        ' A blank quantity also fails IsNumeric below, so it produces two messages.
        If txtqty.Text = "" Then
            MsgBox("Quantity cannot be blank")
            countErr = -1
        End If
        If IsNumeric(txtqty.Text) Then
            ' The quantity is compared with the stock shown in the box, and Val of a blank stock
            ' is 0, so any positive quantity fails when no stock was loaded.
            If Val(txtqty.Text) > Val(txtcurrstock.Text) Then
                MsgBox("Not Enough Stock to Add.")
                countErr = -1
            End If
        Else
            MsgBox("Quantity has to be numeric")
            countErr = -1
        End If

        If txtmrp.Text = "" Then
            MsgBox("Unit Price cannot be blank")
            countErr = -1
        End If
        If IsNumeric(txtmrp.Text) Then

        Else
            MsgBox("Unit Price has to be numeric")
            countErr = -1
        End If

        ' The red colour set by the product lookup stands for a missing stock record and blocks
        ' the item here.
        If txtcurrstock.BackColor = Color.Red Then
            MsgBox("Not Enough Stock for Sale")
            countErr = -1
        End If

        ' The godown must exist by its display name; only a zero count fails.
        sqlsr = "Select count(GodownID) from GodownMaster where GodownName='" & Replace(cmbgodownid.Text, "'", "''") & "'"
        If db.SelectData(sqlsr) = 0 Then
            MsgBox("Godown has to be taken from List")
            countErr = -1
        End If

        ' The product text is checked again with the same joined-name rule as the lookups, so text
        ' edited after confirmation is caught here.
        sqlsr = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
        If db.SelectData(sqlsr) = 0 Then
            MsgBox("Product has to be taken from List")
            countErr = -1
        End If
        'Query if product has already been added
        If (chk = 1 And dblclick = 0) Then
            ' The duplicate check runs only when chk is 1 and dblclick is 0. A grid row matches
            ' when cells 6 to 10 equal the godown, group, company, product and item ids of the
            ' current row.
            For i As Integer = 0 To DataGridView.Rows.Count - 1
                If DataGridView.Rows(i).Cells(6).Value = txtgodownid.Text Then 'godownid
                    If DataGridView.Rows(i).Cells(7).Value = txtgroupid.Text Then 'groupid
                        If DataGridView.Rows(i).Cells(8).Value = txtcompid.Text Then 'companyid
                            If DataGridView.Rows(i).Cells(9).Value = txtproductid.Text Then 'productid
                                If DataGridView.Rows(i).Cells(10).Value = txtproditmid.Text Then 'productitemid
                                    MsgBox("Product already added", vbInformation, "Trader")
                                    countErr = -1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' The result goes back through the function name, so the caller has to test for -1 (or
        ' nonzero) before adding the item.
        verify = countErr
    End Function

End Class
