' Manages the item grid of a sale challan form. It loads a saved challan's lines into the grid,
' lets the user add or edit one line through the item entry fields, and recomputes taxes and
' totals. Unit prices are tax inclusive, so both itemcalc and btncalculate_Click first back the
' GST out to get a taxable value, then add either SGST and CGST halves or a single IGST amount.
' Editing runs through shared state. Clicking the edit cell copies a row into the fields.
' btnAdd_Click then writes them back or appends a row, depending on chk and dblclick. Finally
' clearitmadd resets the fields and btncalculate_Click refreshes the summary boxes from the whole
' grid.
Partial Public Class CreateSale_Challan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the challan chosen in cmbsaleid into the grid, replacing any rows already there, and
    ''' fills party and date from the first result row. Nothing changes when the combo text is empty
    ''' or the query returns no rows. The selected ChallanID is concatenated into the SQL text.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim dt As DataTable
        Dim strsql As String

        If cmbsaleid.Text <> "" Then
            strsql = ""
            strsql = "SELECT ChallanMemoNumb, Format(ChallanMemoDate,""dd/MM/yyyy"") as ChallanMemoDate1, SellerPartyID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, GodownID"
            strsql = strsql & " FROM ChallanTableMain INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
            strsql = strsql & " Where ChallanTableMain.ChallanID=" & CStr(cmbsaleid.SelectedValue)
            dt = cmn.load_datatable(strsql)
            If dt.Rows.Count > 0 Then
                DataGridView.Rows.Clear()
                cmbpartyid.SelectedValue = dt.Rows(0)("SellerPartyID")
                cmbpartyid.Text = db.getPartyName(dt.Rows(0)("SellerPartyID").ToString, 1)
                cmbpartyid_SelectedIndexChanged(Nothing, e)
                ' The query already formats the date as dd/MM/yyyy text, and that string is
                ' assigned directly to the date control's Text.
                dtchallandate.Text = dt.Rows(0)("ChallanMemoDate1").ToString

                For k = 0 To dt.Rows.Count - 1
                    ' The grid row starts as godown name, an empty cell 1, and a product display
                    ' built from its product and item names. Then come quantity, unit price 0, line
                    ' total 0 and the key ids. The remaining cells are filled below.
                    Dim row = New String() {db.getGodown(dt.Rows(k)("GodownID").ToString), Nothing, db.getProduct(dt.Rows(k)("GroupID").ToString, dt.Rows(k)("ProductCompanyID").ToString, dt.Rows(k)("ProductID").ToString) & " " & db.getItem(dt.Rows(k)("GroupID").ToString, dt.Rows(k)("ProductCompanyID").ToString, dt.Rows(k)("ProductID").ToString, dt.Rows(k)("ProductItemID").ToString), dt.Rows(k)("Quantity").ToString, 0, 0, dt.Rows(k)("GodownID").ToString, dt.Rows(k)("GroupID").ToString, dt.Rows(k)("ProductCompanyID").ToString, dt.Rows(k)("ProductID").ToString, dt.Rows(k)("ProductItemID").ToString, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
                    ' Looks up the GST rate and HSN code by the four-part product key. Rows(0) is
                    ' read without a count check, so each challan line needs a matching
                    ' ProductMaster row.
                    strsql = "SELECT MainProductID, GSTPerc, HSNCode FROM ProductMaster Where GroupID=" & dt.Rows(k)("GroupID").ToString & " and ProductCompanyID=" & dt.Rows(k)("ProductCompanyID").ToString & " and ProductID=" & dt.Rows(k)("ProductID").ToString & " and ProductItemID=" & dt.Rows(k)("ProductItemID").ToString
                    Dim dt1 As DataTable = cmn.load_datatable(strsql)
                    row(11) = dt1.Rows(0)("MainProductID").ToString
                    row(12) = txtofficeid.Text
                    row(13) = dt1.Rows(0)("HSNCode").ToString
                    ' Each of cells 14 and 16 gets half the product rate. For an 18 percent
                    ' product, both hold 9.
                    row(14) = Val(dt1.Rows(0)("GSTPerc").ToString) / 2
                    row(15) = 0
                    row(16) = Val(dt1.Rows(0)("GSTPerc").ToString) / 2
                    row(17) = 0
                    ' IGST id 1 together with IGST percent 0 in cell 19 sends these lines down
                    ' btncalculate_Click's split CGST/SGST path.
                    row(18) = 1
                    row(19) = 0
                    row(20) = 0
                    row(23) = 0
                    row(24) = 0
                    DataGridView.Rows.Add(row)
                Next
                ' Unit price cell 4 starts at 0, so this recalculation gives zero line totals for
                ' loaded rows until a price is entered for each line through the edit flow.
                btncalculate_Click(Nothing, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes every grid line not marked red, using its quantity, tax-inclusive unit price and
    ''' tax percent cells, then derives the sale total, discount, payable and balance boxes. Red
    ''' rows keep their stored values and are also left out of the total.
    ''' </summary>
    Private Sub btncalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalculate.Click
        Dim TotVal As Double = 0
        Dim totalint As Double = 0

        For k = 0 To DataGridView.Rows.Count - 1
            If DataGridView.Rows(k).Cells(1).Style.BackColor <> Color.Red Then  'Do not recalculate rejected items
                Dim GSTTot As Double = 0
                Dim valtot As Double = 0
                Dim SGSTTot As Double = 0
                Dim SGSTAmount As Double = 0
                Dim CGSTTot As Double = 0
                Dim CGSTAmount As Double = 0
                Dim IGSTTot As Double = 0
                Dim IGSTAmount As Double = 0
                Dim unitprice As Double = 0

                ' Cells 14 and 16 each hold half the product GST rate, so their sum is the full
                ' rate used to strip tax from the price. IGST lines use the IGST percent in cell 19.
                GSTTot = Val(DataGridView.Rows(k).Cells(14).Value) + Val(DataGridView.Rows(k).Cells(16).Value)
                If Val(DataGridView.Rows(k).Cells(19).Value) <> 0 Then GSTTot = Val(DataGridView.Rows(k).Cells(19).Value)
                ' Pre-tax unit rate is price minus the tax share price * GST / (100 + GST).
                ' Example: price 118 at 18 percent gives 118 - 18 = 100.
                DataGridView.Rows(k).Cells(23).Value = Val(DataGridView.Rows(k).Cells(4).Value) - Val(DataGridView.Rows(k).Cells(4).Value) * Val(GSTTot) / (100 + Val(GSTTot))
                ' Taxable value is quantity times pre-tax rate, rounded to 3 places and stored in
                ' cell 24. With quantity 2 and rate 100, it is 200.
                unitprice = Val(DataGridView.Rows(k).Cells(3).Value) * Val(DataGridView.Rows(k).Cells(23).Value)
                unitprice = Math.Round(unitprice, 3)
                DataGridView.Rows(k).Cells(24).Value = Math.Round(unitprice, 3)
                If Val(DataGridView.Rows(k).Cells(19).Value) = 0 Then '0 IGST, add CGST and SGST
                    SGSTTot = Val(DataGridView.Rows(k).Cells(14).Value)
                    CGSTTot = Val(DataGridView.Rows(k).Cells(16).Value)
                    ' Each half tax is rounded to 3 places before summing, and the line total to 2
                    ' places. At 9 plus 9 percent on 200, that is 18 + 18, giving a line total of
                    ' 236.
                    SGSTAmount = unitprice * Val(SGSTTot) / 100
                    CGSTAmount = unitprice * Val(CGSTTot) / 100
                    IGSTAmount = 0
                    IGSTTot = DataGridView.Rows(k).Cells(19).Value
                    SGSTAmount = Math.Round(SGSTAmount, 3)
                    CGSTAmount = Math.Round(CGSTAmount, 3)
                    unitprice = Math.Round(unitprice, 3)
                    unitprice = unitprice + SGSTAmount + CGSTAmount + IGSTAmount
                    unitprice = Math.Round(unitprice, 2)
                    DataGridView.Rows(k).Cells(15).Value = SGSTAmount
                    DataGridView.Rows(k).Cells(17).Value = CGSTAmount
                    DataGridView.Rows(k).Cells(20).Value = IGSTAmount
                    DataGridView.Rows(k).Cells(5).Value = unitprice
                Else
                    'IGST added CGST SGST 0
                    CGSTTot = 0
                    SGSTTot = 0
                    SGSTAmount = 0
                    CGSTAmount = 0
                    ' Cell 19 holds the IGST percent. At 18 percent on 200, the IGST is 36 and the
                    ' line total 236, the same result as the split path.
                    IGSTAmount = unitprice * (DataGridView.Rows(k).Cells(19).Value / 100)
                    IGSTAmount = Math.Round(IGSTAmount, 3)
                    unitprice = Math.Round(unitprice, 3)
                    unitprice = unitprice + SGSTAmount + CGSTAmount + IGSTAmount
                    unitprice = Math.Round(unitprice, 2)
                    DataGridView.Rows(k).Cells(15).Value = SGSTAmount
                    DataGridView.Rows(k).Cells(17).Value = CGSTAmount
                    DataGridView.Rows(k).Cells(20).Value = IGSTAmount
                    DataGridView.Rows(k).Cells(5).Value = unitprice
                End If
                ' The total is read back from cell 5, so the sum uses each line's 2-place rounded
                ' value.
                TotVal += Val(DataGridView.Rows(k).Cells(5).Value)
            End If
        Next

        ' The sum is rounded to whole units with Math.Round's default banker's rounding, so an
        ' exact .5 goes to the even neighbour.
        totalint = Math.Round(TotVal, 0)
        txtsaletotalvalue.Text = Format(Val(totalint), "0.00")
        ' In percent mode, discount = rounded total * figure / 100. For example, 236 at 10 percent
        ' gives 23.6, leaving 212.4, which rounds to a payable of 212. Otherwise the figure is a
        ' flat amount and is copied into the discount box.
        If rdbtnperc.Checked = True Then
            txtdiscamt.Text = totalint * (Val(txtdiscfig.Text) / 100)
            totalint = totalint - Val(txtdiscamt.Text)
        Else
            totalint = totalint - Val(txtdiscfig.Text)
            txtdiscamt.Text = txtdiscfig.Text
        End If
        totalint = Math.Round(totalint, 0)
        txtpayableamt.Text = Format(Val(totalint), "0.00")
        If txtamountpaid.Text <> "" Or Val(txtamountpaid.Text) >= 0 Then
            ' Balance is payable minus amount paid, rounded to whole units. An empty paid box
            ' reads as 0 through Val, so the balance then equals the payable amount.
            Dim balance As Double = Val(txtpayableamt.Text) - Val(txtamountpaid.Text)
            balance = Math.Round(balance, 0)
            txtbalanceamt.Text = Format(Val(balance), "0.00")
        Else
            txtbalanceamt.Text = Format(Val(totalint), "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Menu shortcut that reuses the close button's handler.
    ''' </summary>
    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Resets the item entry fields after an add or update, puts the button back to Add, sets
    ''' dblclick to -1 and reloads the IGST list. While dblclick stays -1, btnAdd_Click takes its
    ''' update branch.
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
        dblclick = -1
        ' Lists only IGST rows with Active = -1, ordered by id. The combo displays the percent,
        ' and its value is the id.
        cmbigstid.DataSource = cmn.load_datatable("Select IGSTTaxPerc, IGSTTaxID from IGSTMASTER where Active=-1 order by IGSTTaxID")
        cmbigstid.DisplayMember = "IGSTTaxPerc"
        cmbigstid.ValueMember = "IGSTTaxID"
    End Sub

    ''' <summary>
    ''' Returns 0 when every check passes and -1 when any fails. Checks run independently, so each
    ''' failure shows its own box. A blank price shows both the blank and the numeric message, since
    ''' IsNumeric of an empty string is False.
    ''' </summary>
    Private Function verify()
        Dim InvCount As Integer = 0
        Dim strcount As String

        If txtqty.Text = "" Then
            MsgBox("Quantity cannot be blank")
            InvCount = -1
        End If
        If txtmrp.Text = "" Then
            MsgBox("Unit Price cannot be blank")
            InvCount = -1
        End If
        If IsNumeric(txtmrp.Text) = False Then
            MsgBox("Unit Price has to be numeric")
            InvCount = -1
        End If
        ' A stock shortage is detected from the stock box's red background rather than recomputed
        ' here.
        If txtcurrstock.BackColor = Color.Red Then
            MsgBox("Not Enough Stock for Sale")
            InvCount = -1
        End If
        ' The godown must match a GodownMaster name exactly. Single quotes are doubled so that a
        ' name containing one still forms valid SQL.
        strcount = "Select count(GodownID) from GodownMaster where GodownName='" & Replace(cmbgodownid.Text, "'", "''") & "'"
        If db.SelectData(strcount) = 0 Then
            MsgBox("Godown has to be taken from List")
            InvCount = -1
        End If
        Return InvCount
    End Function
    ''' <summary>
    ''' Runs when the IGST combo loses focus. A positive percent is accepted only if an active
    ''' master row has that percent, and it then switches the line to IGST. Zero, blank or unknown
    ''' values clear the IGST flag. The item is recomputed either way.
    ''' </summary>
    Private Sub cmbigstid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbigstid.LostFocus
        If Val(cmbigstid.Text) > 0 Then
            If db.SelectData("Select count(IGSTTaxPerc) from igstmaster where IGSTTaxPerc=" & Str(Val(cmbigstid.Text)) & " and Active=-1") > 0 Then
                chkYNIGST.Checked = True
            Else
                MsgBox("This IGST Does not exist in Master")
                chkYNIGST.Checked = False
            End If
        Else
            chkYNIGST.Checked = False
        End If
        itemcalc()
    End Sub

    ''' <summary>
    ''' Handles both key presses and text changes of the price box, and recomputes only once
    ''' quantity holds a number.
    ''' </summary>
    Private Sub txtmrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmrp.KeyDown, txtmrp.TextChanged
        If txtqty.Text <> "" And IsNumeric(txtqty.Text) Then
            itemcalc()
        End If
    End Sub
    ''' <summary>
    ''' Item-level counterpart of btncalculate_Click that works on the entry boxes. It backs the
    ''' full rate in txtgstpercfull out of the price. It then applies either half rates for SGST and
    ''' CGST or the IGST combo's percent, with the same 3-place then 2-place rounding.
    ''' </summary>
    Private Sub itemcalc()
        Dim totalint As Double = 0
        Dim valtot As Double = 0
        Dim CGSTTot As Double = 0
        Dim CGSTAmount As Double = 0
        Dim SGSTTot As Double = 0
        Dim SGSTAmount As Double = 0
        Dim IGSTTot As Double = 0
        Dim IGSTAmount As Double = 0
        Dim unitprice As Double = 0
        txtpregstrate.Text = Val(txtmrp.Text) - Val(txtmrp.Text) * Val(txtgstpercfull.Text) / (100 + Val(txtgstpercfull.Text))
        unitprice = Val(txtqty.Text) * Val(txtpregstrate.Text)
        unitprice = Math.Round(unitprice, 3)
        txtbillvalue.Text = Math.Round(unitprice, 3)
        If chkYNIGST.Checked = False Then
            ' Split example: a full rate of 12 puts 6 in each of the CGST and SGST percent boxes.
            txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
            txtsgstperc.Text = Val(txtgstpercfull.Text) / 2
            SGSTAmount = unitprice * Val(txtsgstperc.Text) / 100
            CGSTAmount = unitprice * Val(txtcgstperc.Text) / 100
            IGSTAmount = 0
            txtigstamt.Text = IGSTAmount
            SGSTAmount = Math.Round(SGSTAmount, 3)
            CGSTAmount = Math.Round(CGSTAmount, 3)
            txtsgstamt.Text = SGSTAmount
            txtcgstamt.Text = CGSTAmount
            unitprice = Math.Round(unitprice, 3)
            unitprice = unitprice + SGSTAmount + CGSTAmount + IGSTAmount
            unitprice = Math.Round(unitprice, 2)
        Else
            txtcgstperc.Text = 0
            txtsgstperc.Text = 0
            SGSTAmount = 0
            CGSTAmount = 0
            ' The combo's display text is the IGST percent, and it is converted implicitly for the
            ' division.
            IGSTAmount = unitprice * (cmbigstid.Text / 100)
            IGSTAmount = Math.Round(IGSTAmount, 3)
            txtigstamt.Text = IGSTAmount
            unitprice = Math.Round(unitprice, 3)
            unitprice = unitprice + SGSTAmount + CGSTAmount + IGSTAmount
            unitprice = Math.Round(unitprice, 2)
        End If
        ' The item total is rounded to a whole number, unlike the 2-place grid line total. The
        ' summary boxes show just this item until btncalculate_Click refills them from the grid.
        totalint = Math.Round(unitprice, 0)
        txtitmtotal.Text = totalint
        txtsaletotalvalue.Text = Format(Val(totalint), "0.00")
        txtpayableamt.Text = Format(Val(totalint), "0.00")
        txtbalanceamt.Text = Format(Val(totalint), "0.00")
    End Sub

    ''' <summary>
    ''' Handles every cell click but acts only when cell 21 of the current row is selected. After
    ''' confirmation, it copies the row's cells into the entry fields in the grid's column order. It
    ''' also switches the button to Update with dblclick at -1, so the next Add overwrites this row.
    ''' </summary>
    Private Sub DataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DataGridView.CurrentRow.Cells(21).Selected Then
            If MsgBox("Do You want to edit this selected Record ?", MsgBoxStyle.Question + vbYesNo, "Trader") = vbYes Then
                dblclick = -1
                btnAdd.Text = "Update"
                cmbgodownid.Text = DataGridView.CurrentRow.Cells(0).Value
                cmbprodname.Text = DataGridView.CurrentRow.Cells(2).Value
                ' Quantity is set before price because assigning txtmrp fires txtmrp_TextChanged,
                ' which runs itemcalc only when quantity is numeric.
                txtqty.Text = DataGridView.CurrentRow.Cells(3).Value
                txtmrp.Text = DataGridView.CurrentRow.Cells(4).Value
                txtitmtotal.Text = DataGridView.CurrentRow.Cells(5).Value
                txtgodownid.Text = DataGridView.CurrentRow.Cells(6).Value
                txtgroupid.Text = DataGridView.CurrentRow.Cells(7).Value
                txtcompid.Text = DataGridView.CurrentRow.Cells(8).Value
                txtproductid.Text = DataGridView.CurrentRow.Cells(9).Value
                txtproditmid.Text = DataGridView.CurrentRow.Cells(10).Value
                txtprodmainid.Text = DataGridView.CurrentRow.Cells(11).Value
                txtofficeid.Text = DataGridView.CurrentRow.Cells(12).Value
                txthsncode.Text = DataGridView.CurrentRow.Cells(13).Value
                txtsgstperc.Text = DataGridView.CurrentRow.Cells(14).Value
                txtsgstamt.Text = DataGridView.CurrentRow.Cells(15).Value
                txtcgstperc.Text = DataGridView.CurrentRow.Cells(16).Value
                txtcgstamt.Text = DataGridView.CurrentRow.Cells(17).Value
                ' SelectedValue picks the IGST entry by id, and the Text assignment after it shows
                ' the stored percent.
                cmbigstid.SelectedValue = DataGridView.CurrentRow.Cells(18).Value
                cmbigstid.Text = DataGridView.CurrentRow.Cells(19).Value
                txtigstamt.Text = DataGridView.CurrentRow.Cells(20).Value
                txtpregstrate.Text = DataGridView.CurrentRow.Cells(23).Value
                txtbillvalue.Text = DataGridView.CurrentRow.Cells(24).Value
                txtprdtyp.Text = DataGridView.CurrentRow.Cells(25).Value
                txtmrp.Focus()
                ' The full GST rate is rebuilt as the sum of the two stored halves (for example 9
                ' + 9 = 18), so that later itemcalc calls back out the right rate.
                txtgstpercfull.Text = Val(txtsgstperc.Text) + Val(txtcgstperc.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates, recomputes the item, then appends or overwrites a grid row. A new row is added
    ''' only when chk is 1 and dblclick is 0, while dblclick -1 writes into the current row. Both
    ''' paths clear the fields and recompute grid totals. Focus returns to the godown box even when
    ''' validation fails.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If verify() = 0 Then
            itemcalc()
            If chk = 1 And dblclick = 0 Then
                ' New rows carry 31 cells in the column order the edit click reads back. Cell 1
                ' holds the text Product, and cells 21 and 22 stay empty.
                Dim row = New String() {cmbgodownid.Text, "Product", cmbprodname.Text, txtqty.Text, txtmrp.Text, txtitmtotal.Text, txtgodownid.Text, txtgroupid.Text, txtcompid.Text, txtproductid.Text, txtproditmid.Text, txtprodmainid.Text, txtofficeid.Text, txthsncode.Text, txtsgstperc.Text, txtsgstamt.Text, txtcgstperc.Text, txtcgstamt.Text, cmbigstid.SelectedValue, cmbigstid.Text, txtigstamt.Text, Nothing, Nothing, txtpregstrate.Text, txtbillvalue.Text, txtprdtyp.Text, Nothing, Nothing, Nothing, Nothing, Nothing}
                DataGridView.Rows.Add(row)
            ElseIf dblclick = -1 Then
                DataGridView.CurrentRow.Cells(0).Value = cmbgodownid.Text
                DataGridView.CurrentRow.Cells(1).Value = "Product"
                DataGridView.CurrentRow.Cells(2).Value = cmbprodname.Text
                DataGridView.CurrentRow.Cells(3).Value = txtqty.Text
                DataGridView.CurrentRow.Cells(4).Value = txtmrp.Text
                DataGridView.CurrentRow.Cells(5).Value = txtitmtotal.Text
                DataGridView.CurrentRow.Cells(6).Value = txtgodownid.Text
                DataGridView.CurrentRow.Cells(7).Value = txtgroupid.Text
                DataGridView.CurrentRow.Cells(8).Value = txtcompid.Text
                DataGridView.CurrentRow.Cells(9).Value = txtproductid.Text
                DataGridView.CurrentRow.Cells(10).Value = txtproditmid.Text
                DataGridView.CurrentRow.Cells(11).Value = txtprodmainid.Text
                DataGridView.CurrentRow.Cells(12).Value = txtofficeid.Text
                DataGridView.CurrentRow.Cells(13).Value = txthsncode.Text
                DataGridView.CurrentRow.Cells(14).Value = txtsgstperc.Text
                DataGridView.CurrentRow.Cells(15).Value = txtsgstamt.Text
                DataGridView.CurrentRow.Cells(16).Value = txtcgstperc.Text
                DataGridView.CurrentRow.Cells(17).Value = txtcgstamt.Text
                DataGridView.CurrentRow.Cells(18).Value = cmbigstid.SelectedValue
                DataGridView.CurrentRow.Cells(19).Value = cmbigstid.Text
                DataGridView.CurrentRow.Cells(20).Value = txtigstamt.Text
                DataGridView.CurrentRow.Cells(23).Value = txtpregstrate.Text
                DataGridView.CurrentRow.Cells(24).Value = txtbillvalue.Text
                DataGridView.CurrentRow.Cells(25).Value = txtprdtyp.Text
                dblclick = -1
            End If
            clearitmadd()
            ' Recalculating after the clear makes the summary boxes, which itemcalc set to one
            ' item's total, reflect all grid rows again. It also gives cell 5 its 2-place line
            ' total.
            btncalculate_Click(Nothing, e)
        End If
        cmbgodownid.Focus()
    End Sub

End Class
