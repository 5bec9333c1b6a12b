Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prices the item being entered from its GST-inclusive unit MRP: pre-GST rate, bill value,
    ''' SGST/CGST (or IGST when chkYNIGST is set) and the item total.
    ''' </summary>
    Private Sub itemcalc()
        Dim unitprice As Double = 0
        Dim SGSTAmount As Double = 0
        Dim CGSTAmount As Double = 0
        Dim IGSTAmount As Double = 0
        ' Takes the GST out of the inclusive MRP, which works out to MRP × 100 / (100 + rate): an
        ' MRP of 118 at 18% gives 100.
        txtpregstrate.Text = Val(txtmrp.Text) - Val(txtmrp.Text) * Val(txtgstpercfull.Text) / (100 + Val(txtgstpercfull.Text))
        ' Quantity times the pre-GST rate, to 3 places; 2 units give 200, the taxable value.
        unitprice = Math.Round(Val(txtqty.Text) * Val(txtpregstrate.Text), 3)
        txtbillvalue.Text = unitprice
        If chkYNIGST.Checked = False Then
            ' Without IGST the full rate is split evenly, so 18% becomes 9% + 9%, giving tax of 18
            ' each on 200.
            txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
            txtsgstperc.Text = Val(txtgstpercfull.Text) / 2
            SGSTAmount = Math.Round(unitprice * Val(txtsgstperc.Text) / 100, 3)
            CGSTAmount = Math.Round(unitprice * Val(txtcgstperc.Text) / 100, 3)
        Else
            txtcgstperc.Text = 0
            txtsgstperc.Text = 0
            ' IGST takes its percent from the combo text rather than txtgstpercfull, and the split
            ' percents are zeroed.
            IGSTAmount = Math.Round(unitprice * Val(cmbigstid.Text) / 100, 3)
        End If
        txtsgstamt.Text = SGSTAmount
        txtcgstamt.Text = CGSTAmount
        txtigstamt.Text = IGSTAmount
        ' The item total is kept to 2 places: 200 + 18 + 18 = 236.
        txtitmtotal.Text = Math.Round(unitprice + SGSTAmount + CGSTAmount + IGSTAmount, 2)
    End Sub

    Private Sub btncalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalculate.Click
        Dim TotVal As Double = 0
        Dim totalint As Double = 0
        For k = 0 To DataGridView.Rows.Count - 1
            ' Rows whose cell 1 is red are deleted lines: not repriced and left out of the total.
            If DataGridView.Rows(k).Cells(1).Style.BackColor <> Color.Red Then
                ' The line's combined rate is SGST% (cell 14) plus CGST% (cell 16), replaced by
                ' cell 19 when an IGST percent is present.
                Dim GSTTot As Double = Val(DataGridView.Rows(k).Cells(14).Value) + Val(DataGridView.Rows(k).Cells(16).Value)
                If Val(DataGridView.Rows(k).Cells(19).Value) <> 0 Then GSTTot = Val(DataGridView.Rows(k).Cells(19).Value)
                Dim unitprice, SGSTAmount, CGSTAmount, IGSTAmount As Double
                ' Every line is repriced from its stored MRP (cell 4) and quantity (cell 3), so
                ' cells 23, 24 and the tax cells always follow those two.
                DataGridView.Rows(k).Cells(23).Value = Val(DataGridView.Rows(k).Cells(4).Value) - Val(DataGridView.Rows(k).Cells(4).Value) * GSTTot / (100 + GSTTot)
                unitprice = Math.Round(Val(DataGridView.Rows(k).Cells(3).Value) * Val(DataGridView.Rows(k).Cells(23).Value), 3)
                DataGridView.Rows(k).Cells(24).Value = unitprice
                ' IGST percent 0 in cell 19 means SGST + CGST; otherwise the whole tax is IGST.
                If Val(DataGridView.Rows(k).Cells(19).Value) = 0 Then
                    SGSTAmount = Math.Round(unitprice * Val(DataGridView.Rows(k).Cells(14).Value) / 100, 3)
                    CGSTAmount = Math.Round(unitprice * Val(DataGridView.Rows(k).Cells(16).Value) / 100, 3)
                    IGSTAmount = 0
                Else
                    SGSTAmount = 0
                    CGSTAmount = 0
                    IGSTAmount = Math.Round(unitprice * Val(DataGridView.Rows(k).Cells(19).Value) / 100, 3)
                End If
                DataGridView.Rows(k).Cells(15).Value = SGSTAmount
                DataGridView.Rows(k).Cells(17).Value = CGSTAmount
                DataGridView.Rows(k).Cells(20).Value = IGSTAmount
                DataGridView.Rows(k).Cells(5).Value = Math.Round(unitprice + SGSTAmount + CGSTAmount + IGSTAmount, 2)
                TotVal += Val(DataGridView.Rows(k).Cells(5).Value)
            End If
        Next

        ' The bill total is rounded to whole units before the discount: lines of 236.40 and 100.30
        ' give 337.
        totalint = Math.Round(TotVal, 0)
        txtsaletotalvalue.Text = Format(Val(totalint), "0.00")
        If rdbtnperc.Checked = True Then
            ' A percentage discount applies to the rounded total. For example, 5% of 337 is 16.85,
            ' and 337 − 16.85 = 320.15 is then rounded to a payable of 320.
            txtdiscamt.Text = totalint * (Val(txtdiscfig.Text) / 100)
        Else
            txtdiscamt.Text = Val(txtdiscfig.Text)
        End If
        totalint = Math.Round(totalint - Val(txtdiscamt.Text), 0)
        txtpayableamt.Text = Format(Val(totalint), "0.00")
        ' Balance is payable less the amount paid, rounded the same way; fullverify rejects a
        ' negative balance.
        txtbalanceamt.Text = Format(Math.Round(totalint - Val(txtamountpaid.Text), 0), "0.00")
    End Sub

    ''' <summary>
    ''' Returns 0 when the bill may be saved and -1 otherwise.
    ''' </summary>
    Private Function fullverify() As Integer
        Dim chk As Integer = 0
        ' Every check runs and shows its own message, so several problems are reported at once,
        ' and any one of them sets -1.
        If DataGridView.Rows.Count = 0 Then
            MsgBox("No Sale Entries has been made")
            chk = -1
        End If
        If cmbpartyid.Text = "" Then
            MsgBox("Sale Party Cannot be Blank")
            chk = -1
        ElseIf cmbpartyid.Text.Any(Function(c) Char.IsDigit(c)) Then
            MsgBox("Name Cannot have Numbers")
            chk = -1
        End If
        If Not IsNumeric(txtamountpaid.Text) Then
            MsgBox("Paid Amount has to be numeric")
            chk = -1
        ElseIf Val(txtamountpaid.Text) < 0 Or Val(txtamountpaid.Text) > Val(txtpayableamt.Text) Or Val(txtbalanceamt.Text) < 0 Then
            MsgBox("Paid Amount cannot be more than Payable Amount")
            chk = -1
        End If
        ' A missing office id closes the form instead of showing a message.
        If txtofficeid.Text = "" Or Val(txtofficeid.Text) = 0 Then
            btnclose.PerformClick()
            chk = -1
        End If
        Return chk
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If verify() = 0 Then
            ' Runs before the row is built so that the text boxes read below hold the figures for
            ' the current inputs.
            itemcalc()
            ' Cell order is the grid's: 0 godown, 2 product, 3 qty, 4 MRP, 5 line total, 6-12 ids,
            ' 13 HSN, 14-17 SGST/CGST, 18-20 IGST id, % and amount, 23 pre-GST rate, 24 bill value.
            Dim row = New String() {cmbgodownid.Text, "Product", cmbprodname.Text, txtqty.Text, txtmrp.Text, txtitmtotal.Text, txtgodownid.Text, txtgroupid.Text, txtcompid.Text, txtproductid.Text, txtproditmid.Text, txtprodmainid.Text, txtofficeid.Text, txthsncode.Text, txtsgstperc.Text, txtsgstamt.Text, txtcgstperc.Text, txtcgstamt.Text, cmbigstid.SelectedValue, IIf(chkYNIGST.Checked, cmbigstid.Text, "0"), txtigstamt.Text, Nothing, Nothing, txtpregstrate.Text, txtbillvalue.Text, txtprdtyp.Text}
            ' dblclick 0 appends a new row. Any other value overwrites the row chosen for editing,
            ' skipping cells 21 and 22, which CellClick uses as its edit and delete columns.
            If dblclick = 0 Then
                DataGridView.Rows.Add(row)
            Else
                For c As Integer = 0 To row.Length - 1
                    If c <> 21 And c <> 22 Then DataGridView.CurrentRow.Cells(c).Value = row(c)
                Next
                dblclick = 0
            End If
            clearitmadd()
            ' Totals are recomputed after every add or update.
            btncalculate_Click(Nothing, e)
        End If
        cmbgodownid.Focus()
    End Sub

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        ' Clearing dblclick makes the next Add append instead of overwriting the row that was
        ' loaded for editing.
        clearitmadd()
        dblclick = 0
    End Sub

    Private Sub DataGridView_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView.CellClick
        ' A click on the header row has index -1.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 21 loads the line for editing; column 22 marks it deleted (red) or back.
        If e.ColumnIndex = 21 Then
            If MsgBox("Do You want to edit this selected Record ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                dblclick = -1
                btnAdd.Text = "Update"
                cmbgodownid.Text = DataGridView.CurrentRow.Cells(0).Value
                cmbprodname.Text = DataGridView.CurrentRow.Cells(2).Value
                ' Called directly so the product's dependent fields refill before the quantity and
                ' MRP are set and itemcalc runs.
                cmbprodname_SelectedIndexChanged(Nothing, e)
                txtqty.Text = DataGridView.CurrentRow.Cells(3).Value
                txtmrp.Text = DataGridView.CurrentRow.Cells(4).Value
                ' IGST is restored only when the line stored an IGST percent above 0.
                If Val(DataGridView.CurrentRow.Cells(19).Value) > 0 Then
                    cmbigstid.Text = DataGridView.CurrentRow.Cells(19).Value
                    chkYNIGST.Checked = True
                End If
                itemcalc()
            End If
        ElseIf e.ColumnIndex = 22 Then
            ' A second click turns the mark back to white and undoes the delete. btncalculate
            ' tests only cell 1's colour.
            Dim mark As Color = IIf(DataGridView.CurrentRow.Cells(1).Style.BackColor = Color.Red, Color.White, Color.Red)
            DataGridView.CurrentRow.Cells(1).Style.BackColor = mark
            DataGridView.CurrentRow.Cells(2).Style.BackColor = mark
            ' Recalculated so the marked line's amount leaves or rejoins the totals at once.
            btncalculate_Click(Nothing, e)
        End If
    End Sub

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        ' Menu shortcuts go through the button handlers, so they get the same checks.
        btnclose_Click(Nothing, e)
    End Sub

    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub
End Class
