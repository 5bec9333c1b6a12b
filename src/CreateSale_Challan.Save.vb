Partial Public Class CreateSale_Challan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the shown challan as a sale: SaleTableMain, ReceiptTable (and ReceiptDetailsTable when
    ''' something is paid), SaleTableDetail, then marks the challan converted. Stock is not moved
    ''' again: it left when the challan was made.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' The grid and totals are recomputed first, so the header values saved below match the
        ' current lines rather than edits made since the last calculation.
        btncalculate_Click(Nothing, e)
        If fullverify() = 0 Then
            ' Saving needs right 1 of this module, while Load accepted any of the four, so a user
            ' can open the screen yet be turned away here and have the form closed.
            If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then
                Dim J As Integer = 0
                Dim maxid, receiptid, detailid As Double
                Dim Partyid As Integer = cmbpartyid.SelectedValue
                Try
                    ' Each new id is the table's current maximum plus one, read just before its
                    ' insert.
                    maxid = Val(db.SelectData("Select max(SaleID) as mid from SaleTableMain")) + 1
                    ' The memo number is rebuilt from the sale date and the current bill counter,
                    ' so the saved number follows dtsaledate.
                    getorderno()
                    ' Each insert returns 0 on success. Every later step runs only while J is
                    ' still 0. The discount type is passed as 1 for a percentage and 2 for a flat
                    ' amount.
                    J = db.insrtsalemain(maxid, txtcashmemno.Text, dtsaledate.Text, txtofficeid.Text, Partyid, txtsaletotalvalue.Text, IIf(rdbtnperc.Checked, 1, 2), txtdiscfig.Text, txtdiscamt.Text, txtpayableamt.Text, txtamountpaid.Text, txtbalanceamt.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                    If J = 0 Then
                        receiptid = Val(db.SelectData("Select max(ReceiptID) as mid from ReceiptTable")) + 1
                        ' The last flag is -1 when the balance is 0 and 0 otherwise.
                        J = db.insrtReceiptTable(receiptid, maxid, txtcashmemno.Text, dtsaledate.Text, dtsaledate.Text, txtofficeid.Text, Partyid, txtpayableamt.Text, CDbl(txtamountpaid.Text), 0, CDbl(txtbalanceamt.Text), IIf(Val(txtbalanceamt.Text) = 0, -1, 0), txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                    End If
                    If J = 0 And Val(txtamountpaid.Text) > 0 Then
                        ' This row is written only when something was paid. Its id is read as the
                        ' maximum plus one inside the call.
                        J = db.insrtReceiptDetailsTable(Val(db.SelectData("Select max(ReceiptDetailsID) as mid from ReceiptDetailsTable")) + 1, receiptid, maxid, txtcashmemno.Text, dtsaledate.Text, dtsaledate.Text, txtofficeid.Text, Partyid, 1, "", "01/01/1900", "", "", "01/01/1900", "", txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                    End If
                    For I As Integer = 0 To DataGridView.Rows.Count - 1
                        ' Red-marked lines are skipped as in btncalculate. Once any insert fails,
                        ' J stays nonzero and no further lines are written.
                        If J = 0 And DataGridView.Rows(I).Cells(1).Style.BackColor <> Color.Red Then
                            detailid = Val(db.SelectData("Select max(SaleDetailID) as mid from SaleTableDetail")) + 1
                            ' The line number is the grid position plus one, so skipped red rows
                            ' leave gaps. For example, if the second row is red, the lines are
                            ' numbered 1 and 3.
                            J = db.insrtsaledetail(detailid, maxid, I + 1, CInt(DataGridView.Rows(I).Cells(6).Value), CInt(DataGridView.Rows(I).Cells(7).Value), CInt(DataGridView.Rows(I).Cells(8).Value), CInt(DataGridView.Rows(I).Cells(9).Value), CInt(DataGridView.Rows(I).Cells(10).Value),
                                                   CDbl(DataGridView.Rows(I).Cells(3).Value), CDbl(DataGridView.Rows(I).Cells(4).Value), CDbl(DataGridView.Rows(I).Cells(23).Value), CDbl(DataGridView.Rows(I).Cells(24).Value), CDbl(DataGridView.Rows(I).Cells(5).Value), CStr(DataGridView.Rows(I).Cells(13).Value), CDbl(DataGridView.Rows(I).Cells(14).Value), CDbl(DataGridView.Rows(I).Cells(15).Value),
                                                   CDbl(DataGridView.Rows(I).Cells(16).Value), CDbl(DataGridView.Rows(I).Cells(17).Value), CDbl(DataGridView.Rows(I).Cells(19).Value), CDbl(DataGridView.Rows(I).Cells(20).Value), CStr(DataGridView.Rows(I).Cells(25).Value))
                        End If
                    Next
                    ' The final step updates the challan row, keyed by the selected ChallanID,
                    ' with the memo number, the date and -1.
                    If J = 0 Then J = db.updtchallanMain(txtcashmemno.Text, dtsaledate.Text, -1, cmbsaleid.SelectedValue)
                Catch ex As Exception
                    ' Any exception counts as a failure and leads to the cleanup below.
                    J = -1
                End Try

                If J = 0 Then
                    ' The bill counter advances only after a full success, so a failed save reuses
                    ' the same memo number next time.
                    db.updtbillnumber(db.getBillnumber(1) + 1, dtsaledate.Text, 1)
                    MsgBox("Sale Entry Saved Successfully")
                Else
                    ' Cleanup deletes by SaleID, removing child rows before the main sale row.
                    db.SelectDataParams("Delete from SaleTableDetail where SaleID=?", maxid)
                    db.SelectDataParams("Delete from ReceiptDetailsTable where SaleID=?", maxid)
                    db.SelectDataParams("Delete from ReceiptTable where SaleID=?", maxid)
                    db.SelectDataParams("Delete from SaleTableMain where SaleID=?", maxid)
                    MsgBox("Error in saving Sale Entry")
                End If
                ' Whether saved or not, the form is cleared and the combos and next memo number
                ' are reloaded.
                btncancel_Click(Nothing, e)
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the sale may be saved: a challan shown, a party, every kept line priced, and
    ''' an amount paid between 0 and the payable amount.
    ''' </summary>
    Private Function fullverify() As Integer
        Dim chk As Integer = 0
        ' Either an empty grid or no selected challan fails this check.
        If DataGridView.Rows.Count = 0 Or CStr(cmbsaleid.SelectedValue) = "" Then
            MsgBox("Challan has to be shown before saving")
            chk = -1
        End If
        If cmbpartyid.Text = "" Then
            MsgBox("Sale Party Cannot be Blank")
            chk = -1
        End If
        For k As Integer = 0 To DataGridView.Rows.Count - 1
            ' Red rows are ignored here too. A kept line with a blank or zero unit price blocks
            ' the save.
            If DataGridView.Rows(k).Cells(1).Style.BackColor <> Color.Red And Val(DataGridView.Rows(k).Cells(4).Value) <= 0 Then
                MsgBox("Unit Price not entered for " & DataGridView.Rows(k).Cells(2).Value)
                chk = -1
            End If
        Next
        ' The numeric test comes first, so the range test only sees numeric text. For example,
        ' payable 950 with 1000 paid fails.
        If Not IsNumeric(txtamountpaid.Text) Then
            MsgBox("Paid Amount has to be numeric")
            chk = -1
        ElseIf Val(txtamountpaid.Text) < 0 Or Val(txtamountpaid.Text) > Val(txtpayableamt.Text) Then
            MsgBox("Paid Amount cannot be more than Payable Amount")
            chk = -1
        End If
        ' Without an office id, the form is closed and -1 is returned, so btnsubmit saves nothing.
        If txtofficeid.Text = "" Or Val(txtofficeid.Text) = 0 Then
            btnclose.PerformClick()
            chk = -1
        End If
        Return chk
    End Function

    Private Sub txtamountpaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtamountpaid.TextChanged
        ' The balance is kept to whole units. For example, payable 950 with 400.3 paid gives
        ' 549.7, shown as 550.00.
        txtbalanceamt.Text = Format(Math.Round(Val(txtpayableamt.Text) - Val(txtamountpaid.Text), 0), "0.00")
    End Sub

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        ' Only the item entry fields are cleared. The grid and totals stay.
        clearitmadd()
    End Sub

    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        ' The menu item runs the same save path with a null sender.
        btnsubmit_Click(Nothing, e)
    End Sub
End Class
