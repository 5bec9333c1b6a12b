' Manages the item lines of a purchase entry form. Each line is checked against master tables,
' then either appended to the grid or written back into the row being edited. After that, every
' row's GST amounts and totals are recomputed. When the product box loses focus, it looks up the
' chosen product and fills the ID, HSN and GST boxes that Add later copies into grid columns 14 to
' 23. The dblclick flag switches Add between appending a row (0) and overwriting the current row
' (-1); a click on a row's column 21 sets it. fullverify checks the invoice header, checknewprod
' counts stock transactions for an ID combination, and deletetrans removes one purchase from three
' tables.
Partial Public Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every check rather than stopping at the first failure, so one pass may show several
    ''' message boxes. It returns 0 only when all checks pass and -1 otherwise. A blank quantity,
    ''' unit price or MRP fails both its blank check and its numeric check, because IsNumeric of an
    ''' empty string is False, so the user sees two messages.
    ''' </summary>
    Private Function verify()
        Dim chk As Integer = 0
        If txtqty.Text = "" Then
            MsgBox("Quantity cannot be blank")
            chk = -1
        End If
        If IsNumeric(txtqty.Text) = True Then

        Else
            MsgBox("Quantity has to be numeric")
            chk = -1
        End If
        If txtunitprice.Text = "" Then
            MsgBox("Unit Price cannot be blank")
            chk = -1
        End If
        If IsNumeric(txtunitprice.Text) = True Then

        Else
            MsgBox("Unit Price has to be numeric")
            chk = -1
        End If
        If txtmrp.Text = "" Then
            MsgBox("MRP Price cannot be blank")
            chk = -1
        End If

        If IsNumeric(txtmrp.Text) = True Then

        Else
            MsgBox("MRP Price has to be numeric")
            chk = -1
        End If
        ' A blank GST rate is treated as zero and both halves become 0. A rate that is already
        ' filled in is left as it is, and its SGST/CGST halves are not recomputed here.
        If txtgstpercfull.Text = "" Then
            txtgstpercfull.Text = 0
            txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
            txtsgstperc.Text = Val(txtgstpercfull.Text) / 2

        End If
        ' The IGST rate is checked only when the IGST box is ticked. The typed rate must be
        ' numeric and must match a row in igstmaster with Active=-1.
        If chkYNIGST.Checked = True Then
            If IsNumeric(cmbigstid.Text) AndAlso db.SelectData("Select count(IGSTTaxPerc) from igstmaster where IGSTTaxPerc=" & cmbigstid.Text & " and Active=-1") > 0 Then
            Else
                MsgBox("IGST Has to be Taken from List")
                chk = -1
            End If
        End If
        Dim mainstrng As String
        ' Doubling single quotes keeps a godown name that contains an apostrophe inside a valid
        ' SQL string literal.
        mainstrng = "Select count(GodownID) from GodownMaster where GodownName='" & Replace(cmbgodownid.Text, "'", "''") & "'"
        If db.SelectData(mainstrng) = 0 Then
            MsgBox("Godown has to be taken from List")
            chk = -1
        End If
        ' The product box shows ProductName, ItemName, ProductCompanyName and GroupName joined by
        ' " - ". The query rebuilds that same string from the columns and needs an exact match on
        ' an active product.
        mainstrng = "SELECT count(MainProductID) From ProductMaster WHERE ((ProductName +" & Chr(34) & " - " & Chr(34) & "+ ItemName +" & Chr(34) & " - " & Chr(34) & "+ ProductCompanyName +" & Chr(34) & " - " & Chr(34) & "+ GroupName)) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
        If db.SelectData(mainstrng) = 0 Then
            MsgBox("Product has to be taken from List")
            chk = -1
        End If
        ' The duplicate check applies only when adding a row, not when editing one. A row counts
        ' as the same product when its godown, group, company, product and product item IDs in
        ' columns 14 to 18 all equal the ID text boxes.
        If Me.chk = 1 And dblclick = 0 Then
            For p As Integer = 0 To DataGridView.Rows.Count - 1

                If DataGridView.Rows(p).Cells(14).Value = txtgodownid.Text Then
                    If DataGridView.Rows(p).Cells(15).Value = txtgroupid.Text Then
                        If DataGridView.Rows(p).Cells(16).Value = txtcompid.Text Then
                            If DataGridView.Rows(p).Cells(17).Value = txtproductid.Text Then
                                If DataGridView.Rows(p).Cells(18).Value = txtproditmid.Text Then
                                    MsgBox("Product already added", MsgBoxStyle.Information, "Trader")
                                    chk = -1
                                Else
                                End If
                            Else
                            End If
                        Else

                        End If
                    Else
                    End If
                Else

                End If
            Next
        End If
        Return (chk)
    End Function

    ''' <summary>
    ''' Adds or updates one grid row from the entry fields, then clears the fields and recalculates
    ''' all rows.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        If verify() = 0 Then
            itemcalc()
            If chk = 1 And dblclick = 0 Then
                ' Indices 0 to 30 give 31 slots. Slots 1, 21, 22 and 24 onward stay Nothing; 21
                ' and 22 are the edit and mark click targets handled in DataGridView_CellClick.
                Dim cell(30) As String
                cell(0) = cmbgodownid.Text
                cell(2) = cmbprodname.Text
                cell(3) = txtqty.Text
                cell(4) = txtmrp.Text
                cell(5) = txtunitprice.Text
                cell(6) = txtsgstperc.Text
                cell(7) = txtsgstamt.Text
                cell(8) = txtcgstperc.Text
                cell(9) = txtcgstamt.Text
                cell(10) = cmbigstid.SelectedValue
                ' Column 11 holds the IGST rate only when IGST is ticked, otherwise "0".
                ' btncalculate reads this value to choose between the IGST calculation and the
                ' SGST/CGST calculation.
                cell(11) = IIf(chkYNIGST.Checked, cmbigstid.Text, "0")
                cell(12) = txtigstamt.Text
                cell(13) = txtitmtotal.Text
                cell(14) = txtgodownid.Text
                cell(15) = txtgroupid.Text
                cell(16) = txtcompid.Text
                cell(17) = txtproductid.Text
                cell(18) = txtproditmid.Text
                cell(19) = txtprodmainid.Text
                cell(20) = txtofficeid.Text
                cell(23) = txthsncode.Text

                DataGridView.Rows.Add(cell)
            ElseIf dblclick = -1 Then
                DataGridView.CurrentRow.Cells(0).Value = cmbgodownid.Text
                DataGridView.CurrentRow.Cells(2).Value = cmbprodname.Text
                DataGridView.CurrentRow.Cells(3).Value = txtqty.Text
                DataGridView.CurrentRow.Cells(4).Value = txtmrp.Text
                DataGridView.CurrentRow.Cells(5).Value = txtunitprice.Text
                DataGridView.CurrentRow.Cells(6).Value = txtsgstperc.Text
                DataGridView.CurrentRow.Cells(7).Value = txtsgstamt.Text
                DataGridView.CurrentRow.Cells(8).Value = txtcgstperc.Text
                DataGridView.CurrentRow.Cells(9).Value = txtcgstamt.Text
                DataGridView.CurrentRow.Cells(10).Value = cmbigstid.SelectedValue
                DataGridView.CurrentRow.Cells(11).Value = IIf(chkYNIGST.Checked, cmbigstid.Text, "0")
                DataGridView.CurrentRow.Cells(12).Value = txtigstamt.Text
                DataGridView.CurrentRow.Cells(13).Value = txtitmtotal.Text
                DataGridView.CurrentRow.Cells(14).Value = txtgodownid.Text
                DataGridView.CurrentRow.Cells(15).Value = txtgroupid.Text
                DataGridView.CurrentRow.Cells(16).Value = txtcompid.Text
                DataGridView.CurrentRow.Cells(17).Value = txtproductid.Text
                DataGridView.CurrentRow.Cells(18).Value = txtproditmid.Text
                DataGridView.CurrentRow.Cells(19).Value = txtprodmainid.Text
                DataGridView.CurrentRow.Cells(20).Value = txtofficeid.Text
                DataGridView.CurrentRow.Cells(23).Value = txthsncode.Text
                dblclick = 0

            End If
            clearitmadd()
            ' Recalculating every row replaces the tax amounts and totals just written to columns
            ' 7, 9, 12 and 13, and refreshes the purchase total.
            btncalculate_Click(Nothing, e)
        End If
        cmbprodname.Focus()
    End Sub


    ''' <summary>
    ''' Leaves edit mode as well as clearing the fields, so the next Add appends a new row.
    ''' </summary>
    Private Sub btnreset_Click(sender As Object, e As EventArgs) Handles btnreset.Click
        clearitmadd()
        btnAdd.Text = "Add"
        dblclick = 0
    End Sub

    ''' <summary>
    ''' Runs when the product box loses focus. It first confirms the text matches an active product,
    ''' then loads that product by the box's SelectedValue and fills the ID, HSN and GST boxes that
    ''' Add copies into columns 14 to 23.
    ''' </summary>
    Private Sub cmbprodname_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbprodname.LostFocus
        If cmbprodname.Text <> "" Then

            Dim mainstrng As String
            mainstrng = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +" & Chr(34) & " - " & Chr(34) & "+ ItemName +" & Chr(34) & " - " & Chr(34) & "+ ProductCompanyName +" & Chr(34) & " - " & Chr(34) & "+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
            If db.SelectData(mainstrng) = 0 Then
                MsgBox("Product has to be taken from List")
            Else
                mainstrng = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                mainstrng += " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
                mainstrng += " From ProductMaster"
                mainstrng += " WHERE MainProductID=" & cmbprodname.SelectedValue
                mainstrng += " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"

                Dim dt As DataTable = cmn.load_datatable(mainstrng)

                ' Only the first returned row is used.
                txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString()
                ' The godown ID is taken again here so it matches the godown chosen when the
                ' product is picked.
                txtgodownid.Text = cmbgodownid.SelectedValue
                txtgroupid.Text = dt.Rows(0)("GroupID").ToString()
                txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString()
                txtproductid.Text = dt.Rows(0)("ProductID").ToString()
                txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString()
                txthsncode.Text = dt.Rows(0)("HSNCode").ToString()
                txtgstpercfull.Text = dt.Rows(0)("GSTPerc").ToString()
                If txthsncode.Text = "" Or txtgstpercfull.Text = "" Then
                    MsgBox("HSN Code/ GST Perc Not Found")
                Else
                    ' The full GST rate is split evenly: 18 gives 9 for SGST and 9 for CGST. When
                    ' the HSN code or GST rate is missing, the halves keep their previous values.
                    txtsgstperc.Text = Val(txtgstpercfull.Text) / 2
                    txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
                End If

                txtmrp.Focus()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Keeps the godown ID box in step with the godown box when that box loses focus. A blank box
    ''' leaves the old ID in place.
    ''' </summary>
    Private Sub cmbgodownid_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbgodownid.LostFocus
        If cmbgodownid.Text <> "" Then
            txtgodownid.Text = cmbgodownid.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Column 21 acts as an edit button and column 22 as a mark toggle. The checks test Selected on
    ''' the current row's cells, so the clicked cell decides which action runs.
    ''' </summary>
    Private Sub DataGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DataGridView.CurrentRow.Cells(21).Selected Then
            If MsgBox("Do You want to edit this selected Record ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                dblclick = -1
                btnAdd.Text = "Update"
                cmbgodownid.Text = DataGridView.CurrentRow.Cells(0).Value
                cmbprodname.Text = DataGridView.CurrentRow.Cells(2).Value
                txtqty.Text = DataGridView.CurrentRow.Cells(3).Value
                txtmrp.Text = DataGridView.CurrentRow.Cells(4).Value
                txtunitprice.Text = DataGridView.CurrentRow.Cells(5).Value
                txtsgstperc.Text = DataGridView.CurrentRow.Cells(6).Value
                txtsgstamt.Text = DataGridView.CurrentRow.Cells(7).Value
                txtcgstperc.Text = DataGridView.CurrentRow.Cells(8).Value
                txtcgstamt.Text = DataGridView.CurrentRow.Cells(9).Value
                ' The IGST box takes its selected value from column 10 and then its text from
                ' column 11, which is either the rate or "0".
                cmbigstid.SelectedValue = DataGridView.CurrentRow.Cells(10).Value
                cmbigstid.Text = DataGridView.CurrentRow.Cells(11).Value
                txtigstamt.Text = DataGridView.CurrentRow.Cells(12).Value
                txtitmtotal.Text = DataGridView.CurrentRow.Cells(13).Value
                txtgodownid.Text = DataGridView.CurrentRow.Cells(14).Value
                txtgroupid.Text = DataGridView.CurrentRow.Cells(15).Value
                txtcompid.Text = DataGridView.CurrentRow.Cells(16).Value
                txtproductid.Text = DataGridView.CurrentRow.Cells(17).Value
                txtproditmid.Text = DataGridView.CurrentRow.Cells(18).Value
                txtprodmainid.Text = DataGridView.CurrentRow.Cells(19).Value
                txtofficeid.Text = DataGridView.CurrentRow.Cells(20).Value
                txthsncode.Text = DataGridView.CurrentRow.Cells(23).Value

            End If

        End If
        If DataGridView.CurrentRow.Cells(22).Selected Then
            ' Each click on column 22 flips the godown cell between red and white.
            If DataGridView.CurrentRow.Cells(0).Style.BackColor = Color.Red Then
                DataGridView.CurrentRow.Cells(0).Style.BackColor = Color.White
            Else
                DataGridView.CurrentRow.Cells(0).Style.BackColor = Color.Red
            End If

        End If

    End Sub


    ''' <summary>
    ''' Recomputes every row from quantity (column 3) and unit price (column 5), then sums the row
    ''' totals into the purchase total.
    ''' </summary>
    Private Sub btncalculate_Click(sender As Object, e As EventArgs) Handles btncalculate.Click

        Dim inttotpurchval As Double
        inttotpurchval = 0
        Dim sgstperc As Double
        Dim cgstperc As Double
        Dim igstperc As Double
        Dim cgstamt As Double
        Dim sgstamt As Double
        Dim igstamt As Double
        Dim tmpitmtot As Double
        For rw = 0 To DataGridView.Rows.Count - 1
            igstamt = 0
            sgstperc = 0
            cgstperc = 0
            igstperc = 0
            sgstamt = 0
            cgstamt = 0
            tmpitmtot = 0

            tmpitmtot = (Val(DataGridView.Rows(rw).Cells(3).Value) * Val(DataGridView.Rows(rw).Cells(5).Value))


            ' A zero or non-numeric column 11 means SGST and CGST are charged on the base amount.
            ' Example: 10 × 25.50 = 255.00, and 9% each gives 22.95 and 22.95, for a total of
            ' 300.90.
            If Val(DataGridView.Rows(rw).Cells(11).Value) = 0 Then
                sgstperc = Val(DataGridView.Rows(rw).Cells(6).Value)
                cgstperc = Val(DataGridView.Rows(rw).Cells(8).Value)
                sgstamt = (tmpitmtot * Val(sgstperc) / 100)
                cgstamt = (tmpitmtot * Val(cgstperc) / 100)
                igstamt = 0
                igstperc = DataGridView.Rows(rw).Cells(11).Value
                ' Tax amounts and the base are rounded to three places before they are added, and
                ' the row total is then rounded to two.
                sgstamt = Math.Round(sgstamt, 3)
                cgstamt = Math.Round(cgstamt, 3)
                tmpitmtot = Math.Round(tmpitmtot, 3)
                tmpitmtot += sgstamt + cgstamt + igstamt
                tmpitmtot = Math.Round(tmpitmtot, 2)
                DataGridView.Rows(rw).Cells(7).Value = sgstamt
                DataGridView.Rows(rw).Cells(9).Value = cgstamt
                DataGridView.Rows(rw).Cells(12).Value = igstamt
                DataGridView.Rows(rw).Cells(13).Value = tmpitmtot


            Else
                cgstperc = 0
                sgstperc = 0
                sgstamt = 0
                cgstamt = 0
                ' With IGST, the single rate replaces SGST and CGST, which are set to zero.
                ' Example: 255.00 at 18% gives 45.90, for a total of 300.90.
                igstamt = (tmpitmtot * (DataGridView.Rows(rw).Cells(11).Value / 100))
                igstamt = Math.Round(igstamt, 3)
                tmpitmtot = Math.Round(tmpitmtot, 3)

                tmpitmtot += sgstamt + cgstamt + igstamt
                tmpitmtot = Math.Round(tmpitmtot, 2)
                DataGridView.Rows(rw).Cells(7).Value = sgstamt
                DataGridView.Rows(rw).Cells(9).Value = cgstamt
                DataGridView.Rows(rw).Cells(12).Value = igstamt
                DataGridView.Rows(rw).Cells(13).Value = tmpitmtot


            End If
            ' The running total reads back the column 13 value that was just written.
            inttotpurchval = inttotpurchval + Val(DataGridView.Rows(rw).Cells(13).Value)

        Next

        txtpurchtotalvalue.Text = Format(Val(inttotpurchval), "0.00")
    End Sub

    ''' <summary>
    ''' Checks the invoice header before saving. As in verify, every failure shows a message and the
    ''' result is -1; otherwise it is 0.
    ''' </summary>
    Private Function fullverify()
        Dim chk As Integer = 0
        If DataGridView.Rows.Count = 0 Then
            MsgBox("No Purchase Entries has been made")
            chk = -1
        End If
        If cmbpartyid.Text = "" Or IsNothing(cmbpartyid.Text) Then
            MsgBox("Purchase Party Cannot be Blank")
            chk = -1
        Else
            ' Any digit anywhere in the party name fails the check. The loop stops at the first
            ' digit, so only one message appears.
            Dim namelength As Integer = cmbpartyid.Text.Length
            For i As Integer = 0 To namelength - 1
                If IsNumeric(cmbpartyid.Text.Substring(i, 1)) Then
                    MsgBox("Name Cannot have Numbers")
                    chk = -1
                    Exit For
                End If
            Next
        End If

        ' A missing or zero office ID closes the form through its close button and does not set
        ' the result to -1.
        If txtofficeid.Text = "" Or Val(txtofficeid.Text) = 0 Then
            btnclose.PerformClick()

        End If
        If txtinvnumb.Text = "" Or IsNothing(txtinvnumb.Text) Then
            MsgBox("Invoice number cannot be blank")
            chk = -1
        End If
        ' DateDiff in days from the system date to the invoice date is positive only when the
        ' invoice date is later. An invoice one day ahead gives 1 and fails; the same day gives 0
        ' and passes.
        If DateDiff("d", System.Convert.ToDateTime(dtsystemdate.Text), System.Convert.ToDateTime(dtinvdate.Text)) > 0 Then
            MsgBox("Invoice Date is Greater than System Date")
            chk = -1
        End If

        ' The duplicate lookup runs only when a party has been chosen from the list. An invoice
        ' number already used for that party is rejected.
        If Not (System.Convert.ToString(cmbpartyid.SelectedValue) = "") Then
            Dim checkstr As String
            checkstr = "select count(PurchaseID) from PurchaseTableMain where PurchasePartyID=" & cmbpartyid.SelectedValue & " and InvoiceNumber='" & Replace(txtinvnumb.Text, "'", "''") & "'"
            If db.SelectData(checkstr) > 0 Then
                MsgBox("This Purchase Entry Has already been made")
                chk = -1

            End If
        End If

        Return (chk)
    End Function

    ''' <summary>
    ''' Removes every record of one purchase: detail and payment rows first, then the main row, each
    ''' matched on the same PurchaseID.
    ''' </summary>
    Private Sub deletetrans(Maxid As Double)
        db.SelectData("delete from PurchaseTableDetail where PurchaseID =" & Maxid)
        db.SelectData("Delete from PaymentTable where PurchaseID =" & Maxid)
        db.SelectData("Delete from PurchaseTableMain where PurchaseID =" & Maxid)


    End Sub

    ''' <summary>
    ''' Returns 0 when StockTransaction has no row for this combination, with officeid compared
    ''' against the CompanyId column. Returns -1 when at least one row exists.
    ''' </summary>
    Private Function checknewprod(officeid As Integer, godwnid As Integer, grpid As Integer, compid As Integer, prodid As Integer, proditmid As Integer) As Integer
        Dim sstr As String
        Dim chk As Integer = 0

        sstr = "select count(StockTransactionID) from StockTransaction "
        sstr += " where CompanyId=" & officeid & " and GodownID=" & godwnid
        sstr += " and GroupID = " & grpid & " and ProductCompanyID=" & compid
        sstr += " and ProductID =" & prodid & " and ProductItemID =" & proditmid
        If db.SelectData(sstr) = 0 Then
            chk = 0
        Else
            chk = -1
        End If


        Return chk
    End Function


End Class
