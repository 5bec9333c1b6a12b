Partial Public Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

#Region " Defined functions"
    ''' <summary>
    ''' Builds the challan number from the financial year, the series-8 prefix and a four-digit
    ''' counter taken from db.getBillnumber(8). Months after March keep the sale year, and January
    ''' to March use the year before; for example, a sale in February of year Y with counter 27
    ''' gives "Y-1/&lt;prefix&gt;/0027".
    ''' </summary>
    Private Sub getorderno()
        Dim tempord As Integer
        Dim tempyr As Integer
        tempord = db.getBillnumber(8)
        If Month(Convert.ToDateTime(dtsaledate.Text)) > 3 Then
            tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
        Else
            tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
            tempyr = tempyr - 1
        End If
        ' Format pads the counter to at least four digits, so counters of 10000 or more print in
        ' full.
        txtcashmemno.Text = (tempyr & "/") + db.getprefix(8) + "/" + Format(Val(tempord), "0000")
    End Sub

    ''' <summary>
    ''' Uses the same numbering as getorderno, except that 1 selects series 8 and any other value
    ''' selects series 9 for both the counter and the prefix. The month &lt;= 3 test gives the same
    ''' year split as getorderno's month &gt; 3 test.
    ''' </summary>
    Private Sub getrevisedOrderNo(ByVal GetOrderforWhat As Integer)
        Dim tempord As Integer
        Dim tempyr As Integer
        If GetOrderforWhat = 1 Then
            tempord = db.getBillnumber(8)
            If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
                tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
                tempyr = tempyr - 1
            Else
                tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
            End If
            txtcashmemno.Text = (tempyr & "/") + db.getprefix(8) + "/" + Format(Val(tempord), "0000")
        Else
            tempord = db.getBillnumber(9)
            If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
                tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
                tempyr = tempyr - 1
            Else
                tempyr = Year(Convert.ToDateTime(dtsaledate.Text))
            End If
            txtcashmemno.Text = (tempyr & "/") + db.getprefix(9) + "/" + Format(Val(tempord), "0000")
        End If
    End Sub
#End Region
#Region " Combo Focus and Change Starts"
    ''' <summary>
    ''' Runs on LostFocus despite its name. A name that matches a SellerPartyMaster row for this
    ''' office loads that party and sets newparty to 0. Any other text, a blank included, sets
    ''' newparty to -1 and leaves the other fields untouched.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        Dim outstanding As Double
        Dim totprevsale As Double
        Dim str2 As String
        Dim dtReceipt As DataTable

        newparty = 0
        ' The name is matched exactly after single quotes are doubled; the office id is
        ' concatenated as it stands.
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
            Dim str As String
            str = "Select * from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text
            Dim dt1 As DataTable
            dt1 = cmn.load_datatable(str)
            ' Setting SelectedValue ties the typed name to the party's id, which the receipt
            ' queries below use.
            cmbpartyid.SelectedValue = dt1.Rows(0)("SellerPartyID")
            txtpartyaddress.Text = dt1.Rows(0)("PartyAddress").ToString
            txtcontactno.Text = dt1.Rows(0)("PartyContactNo").ToString
            cmbstate.Text = dt1.Rows(0)("PartyState").ToString
            txtstatecode.Text = dt1.Rows(0)("StateCode").ToString
            txtgstno.Text = dt1.Rows(0)("PartyGSTNo").ToString
            ' The state code is then refreshed from the state name, replacing the value just read
            ' from the party row.
            cmbstate_AfterUpdate(Nothing, e)
            totprevsale = 0
            outstanding = 0
            str2 = "select count(SellerPartyid) FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
            If db.SelectData(str2) > 0 Then
                str2 = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                str2 = str2 & " FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                dtReceipt = cmn.load_datatable(str2)
                ' The outstanding amount is total billed minus paid and discount; for example,
                ' 5000 billed, 3000 paid and 200 discount give 1800, shown as 1800.00.
                If dtReceipt.Rows.Count > 0 Then totprevsale = dtReceipt.Rows(0)("SumOfGrandtotalAmount").ToString() - (Val(dtReceipt.Rows(0)("SumOfPaidAmount").ToString()) + Val(dtReceipt.Rows(0)("SumOfDiscountAmt").ToString()))

                outstanding = totprevsale
                txtoutstanding.Text = Format(Val(outstanding), "0.00")
            Else
                outstanding = Val(0)
                txtoutstanding.Text = Format(Val(outstanding), "0.00")
            End If
        Else
            newparty = -1
        End If
    End Sub

    ''' <summary>
    ''' Runs on LostFocus: it upper-cases the state and takes the StateCode from a seller party
    ''' already recorded with that state.
    ''' </summary>
    Private Sub cmbstate_AfterUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstate.LostFocus
        Dim strget As String
        strget = ""
        If cmbstate.Text <> "" Then
            cmbstate.Text = cmbstate.Text.ToUpper
            strget = "Select StateCode from SellerPartyMaster where PartyState='" & Replace(cmbstate.Text, "'", "''") & "'"
            txtstatecode.Text = db.SelectData(strget)
        End If
    End Sub

    ''' <summary>
    ''' Handles KeyDown despite its name: Enter or Tab copies the selected godown id into
    ''' txtgodownid and moves focus to the product.
    ''' </summary>
    Private Sub cmbgodownid_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbgodownid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbgodownid.Text <> "" Then txtgodownid.Text = cmbgodownid.SelectedValue
                cmbprodname.Focus()
        End Select
    End Sub

    Private Sub cmbgodownid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgodownid.LostFocus
        ' Leaving the combo always copies the id again, so txtgodownid follows the selection
        ' however focus left.
        txtgodownid.Text = cmbgodownid.SelectedValue
    End Sub

    ''' <summary>
    ''' Runs on LostFocus. A product is recognised by its combined "Product - Item - Company -
    ''' Group" text among active rows. It is then reloaded by its MainProductID, and its stock is
    ''' read for this office and godown.
    ''' </summary>
    Private Sub cmbprodname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprodname.LostFocus
        Dim strget As String
        Dim dt As DataTable
        Dim currst As Integer

        If cmbprodname.Text <> "" Then
            strget = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
            If db.SelectData(strget) > 0 Then
                strget = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                strget = strget & " ProductID, ProductItemID, YNActive, BenchMark"
                strget = strget & " From ProductMaster"
                ' The row is fetched by SelectedValue, so the typed text and the combo's selection
                ' have to agree.
                strget = strget & " WHERE MainProductID=" & cmbprodname.SelectedValue
                strget = strget & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                dt = cmn.load_datatable(strget)

                txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
                txtgroupid.Text = dt.Rows(0)("GroupID").ToString
                txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString
                txtproductid.Text = dt.Rows(0)("ProductID").ToString
                txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString
                txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString

                strget = "Select count(StockID) from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                strget = strget & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                ' A missing StockMain row paints txtcurrstock red, and verify treats that colour
                ' as the signal to refuse the line.
                If db.SelectData(strget) > 0 Then
                    strget = "Select StockValue from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                    strget = strget & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text

                    currst = db.SelectData(strget)
                    txtcurrstock.Text = currst
                    txtcurrstock.BackColor = Color.White
                Else
                    MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
                    txtcurrstock.Text = ""
                    txtcurrstock.BackColor = Color.Red
                End If
            Else
                MsgBox("Product has to be taken from List")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the line may be added and -1 otherwise. Every check runs, so one bad entry
    ''' can show several messages; a blank quantity, for instance, fails both the blank test and the
    ''' numeric test.
    ''' </summary>
    Private Function verify()
        Dim i As Integer
        verify = 0
        Dim findstr As String
        If txtqty.Text = "" Then
            MsgBox("Quantity cannot be blank")
            verify = -1
        End If
        If IsNumeric(txtqty.Text) Then
        Else
            MsgBox("Quantity has to be numeric")
            verify = -1
        End If
        If txtcurrstock.BackColor = Color.Red Then
            MsgBox("Not Enough Stock. Cannot Add this product for Sale")
            verify = -1
        End If

        ' The godown is checked by name only, across all GodownMaster rows.
        findstr = "Select count(GodownID) from GodownMaster where GodownName='" & Replace(cmbgodownid.Text, "'", "''") & "'"
        If db.SelectData(findstr) = 0 Then
            MsgBox("Godown has to be taken from List")
            verify = -1
        End If

        findstr = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
        If db.SelectData(findstr) = 0 Then
            MsgBox("Product has to be taken from List")
            verify = -1
        End If
        ' Duplicates are checked only when adding a new line: a row with the same godown (cell 12)
        ' and the same four product keys (cells 3 to 6) is refused.
        If chk = 1 And dblclick = 0 Then
            For i = 0 To DataGridView.Rows.Count - 1
                If DataGridView.Rows(i).Cells(12).Value = txtgodownid.Text Then
                    If DataGridView.Rows(i).Cells(3).Value = txtgroupid.Text Then
                        If DataGridView.Rows(i).Cells(4).Value = txtcompid.Text Then
                            If DataGridView.Rows(i).Cells(5).Value = txtproductid.Text Then
                                If DataGridView.Rows(i).Cells(6).Value = txtproditmid.Text Then
                                    MsgBox("Product already added", MsgBoxStyle.Information, "Trader")
                                    verify = -1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Appends a grid line, or overwrites the current row while an edit is pending (dblclick = -1).
    ''' It then clears the entry fields and recomputes the total quantity.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim total As Integer
        Dim i As Integer

        If verify() = 0 Then
            If chk = 1 And dblclick = 0 Then
                ' The array has 31 slots. Unset slots are added empty, including cells 9 and 10,
                ' which the click handler treats as the edit and mark cells.
                Dim rowvalues(30) As String
                rowvalues(0) = "Product"
                rowvalues(1) = cmbprodname.Text
                rowvalues(2) = txtqty.Text
                rowvalues(3) = txtgroupid.Text
                rowvalues(4) = txtcompid.Text
                rowvalues(5) = txtproductid.Text
                rowvalues(6) = txtproditmid.Text
                rowvalues(7) = txtprodmainid.Text
                rowvalues(8) = txtofficeid.Text
                rowvalues(11) = txtprdtyp.Text
                rowvalues(12) = txtgodownid.Text
                DataGridView.Rows.Add(rowvalues)
            ElseIf dblclick = -1 Then
                DataGridView.CurrentRow.Cells(0).Value = "Product"
                DataGridView.CurrentRow.Cells(1).Value = cmbprodname.Text
                DataGridView.CurrentRow.Cells(2).Value = txtqty.Text
                DataGridView.CurrentRow.Cells(3).Value = txtgroupid.Text
                DataGridView.CurrentRow.Cells(4).Value = txtcompid.Text
                DataGridView.CurrentRow.Cells(5).Value = txtproductid.Text
                DataGridView.CurrentRow.Cells(6).Value = txtproditmid.Text
                DataGridView.CurrentRow.Cells(7).Value = txtprodmainid.Text
                DataGridView.CurrentRow.Cells(8).Value = txtofficeid.Text
                DataGridView.CurrentRow.Cells(11).Value = txtprdtyp.Text
                DataGridView.CurrentRow.Cells(12).Value = txtgodownid.Text
                dblclick = 0
            End If
            ' When chk is not 1 and no edit is pending, neither branch runs, but the fields are
            ' still cleared.
            clearitmadd()

            total = 0
            ' total is an Integer, so each running sum is rounded as it is stored; whole
            ' quantities add exactly, for example 2 + 3 gives 5.
            For i = 0 To DataGridView.Rows.Count - 1
                total = total + Val(DataGridView.Rows(i).Cells(2).Value)
            Next
            txttotqty.Text = total
        End If
        cmbgodownid.Focus()
    End Sub

    ''' <summary>
    ''' Handles CellClick despite its name. Selecting cell 9 offers to load the row into the entry
    ''' fields for editing, and selecting cell 10 toggles the name cell between red and white. The
    ''' total quantity is recomputed after either.
    ''' </summary>
    Private Sub DataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DataGridView.CurrentRow.Cells(9).Selected Then
            If MsgBox("Do You want to edit this selected Record ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                ' dblclick = -1 makes the next Add overwrite this row instead of appending one,
                ' and it skips the duplicate check in verify.
                dblclick = -1
                btnAdd.Text = "Update"
                cmbprodname.Text = DataGridView.CurrentRow.Cells(1).Value
                txtqty.Text = DataGridView.CurrentRow.Cells(2).Value
                txtgroupid.Text = DataGridView.CurrentRow.Cells(3).Value
                txtcompid.Text = DataGridView.CurrentRow.Cells(4).Value
                txtproductid.Text = DataGridView.CurrentRow.Cells(5).Value
                txtproditmid.Text = DataGridView.CurrentRow.Cells(6).Value
                txtprodmainid.Text = DataGridView.CurrentRow.Cells(7).Value
                cmbprodname.SelectedValue = CInt(DataGridView.CurrentRow.Cells(7).Value)
                txtgodownid.Text = DataGridView.CurrentRow.Cells(12).Value
                ' The godown combo gets both its value and its displayed name, so the godown
                ' LostFocus handler copies the right id.
                cmbgodownid.SelectedValue = CInt(DataGridView.CurrentRow.Cells(12).Value)
                cmbgodownid.Text = db.getGodown(DataGridView.CurrentRow.Cells(12).Value)
            End If
        End If
        If DataGridView.CurrentRow.Cells(10).Selected Then
            If DataGridView.CurrentRow.Cells(1).Style.BackColor = Color.Red Then
                DataGridView.CurrentRow.Cells(1).Style.BackColor = Color.White
            Else
                DataGridView.CurrentRow.Cells(1).Style.BackColor = Color.Red
            End If
        End If

        Dim total As Integer
        Dim i As Integer
        total = 0
        For i = 0 To DataGridView.Rows.Count - 1
            total = total + Val(DataGridView.Rows(i).Cells(2).Value)
        Next
        txttotqty.Text = total
    End Sub

    ''' <summary>
    ''' Checks the whole challan before submit and returns 0 or -1. There must be at least one line
    ''' and a party name with no digits; for example, "Ram2" fails at its fourth character.
    ''' </summary>
    Private Function fullverify()
        Dim i As Integer
        Dim str As String
        fullverify = 0
        If DataGridView.Rows.Count = 0 Then
            MsgBox("No Sale Entries has been made")
            fullverify = -1
        End If

        If cmbpartyid.Text = "" Or IsNothing(cmbpartyid.Text) Then
            MsgBox("Sale Party Cannot be Blank")
            fullverify = -1
        Else
            str = cmbpartyid.Text
            For i = 0 To str.Length - 1
                If IsNumeric(cmbpartyid.Text.Substring(i, 1)) Then
                    MsgBox("Name Cannot have Numbers")
                    fullverify = -1
                    Exit For
                End If
            Next
        End If
        ' Without an office id the form is closed through btnclose rather than flagged.
        If txtofficeid.Text = "" Or Val(txtofficeid.Text) = 0 Then
            btnclose.PerformClick()
        End If
    End Function
#End Region

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        clearitmadd()
    End Sub


    ''' <summary>
    ''' The menu items route to the same handlers as the buttons.
    ''' </summary>
    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub


    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub

#Region "DML functions"

    ''' <summary>
    ''' Saves the party. A name that already exists for this office is updated under the combo's
    ''' selected id; otherwise a new row is inserted with id max + 1, or 1 when the table is empty.
    ''' Returns the db call's result, or -1 if an exception is raised.
    ''' </summary>
    Private Function insrtpartyrecords()
        Dim retval As Integer
        Dim ModifyID As Integer
        Dim newRRid As Integer
        retval = 0
        ModifyID = 0
        newRRid = 0
        Try
            If db.SelectData("Select count(*) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
                retval = db.updtsellerparty(cmbpartyid.SelectedValue, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtgstno.Text, cmbstate.Text, txtstatecode.Text)
                ModifyID = cmbpartyid.SelectedValue
            Else
                If db.SelectData("Select count(*) from SellerPartyMaster") = 0 Then
                    ModifyID = 1
                Else
                    ModifyID = db.SelectData("Select max(SellerPartyID) as mid from SellerPartyMaster")
                    ModifyID = ModifyID + 1
                End If
                retval = db.insrtsellerparty(ModifyID, txtofficeid.Text, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtgstno.Text, cmbstate.Text, txtstatecode.Text)
            End If
        Catch ex As Exception
            retval = -1
        End Try

        insrtpartyrecords = retval

    End Function

    ''' <summary>
    ''' Deletes a challan's consignor details and detail rows before its main row, so no child row
    ''' remains for a removed main record; all three deletes use the same ChallanID.
    ''' </summary>
    Private Sub deletetrans(ByVal mid As Integer)
        db.SelectData("Delete from ChallanTableConsignorDetails where ChallanID =" & mid)
        db.SelectData("delete from ChallanTableDetail where ChallanID=" & mid)
        db.SelectData("delete from ChallanTableMain where ChallanID=" & mid)

    End Sub

#End Region

End Class
