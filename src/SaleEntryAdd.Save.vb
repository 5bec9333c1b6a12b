' Saves a sale bill from this form and then prints it. The save button first adds or updates the
' party, then inserts the sale header, a receipt, an optional receipt-detail row and one detail
' and stock entry per grid row. Each step reports through an integer status where 0 means success.
' After the sale header is written, any failure calls deletetrans with the sale ID to remove what
' was written. On success it advances the bill number, reloads the saved bill from the database
' into the print grid and prints it.
Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    Private Sub btnsubmit_Click(sender As Object, e As System.EventArgs) Handles btnsubmit.Click
        'To calculate Grand Total Amount and Balance Amount for validation check before saving
        btncalculate_Click(Nothing, e)
        Dim I, J, K, N As Integer
        Dim Autoid, detailid, maxid, receiptid As Double
        Dim autosid, receiptdetailsid As Double
        Dim refno As String
        Dim Partyid As Integer
        Dim STax, CTax, TotTax As Double

        ' Saving only goes ahead when fullverify returns 0. Any other value leaves the form as it
        ' is, with no message from this method.
        If fullverify() = 0 Then

            ' GetPermission returning -1 grants the right to add. Any other value shows a message
            ' and closes the form.
            If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then

                maxid = 0
                detailid = 0
                I = 0
                J = 0
                receiptid = 0
                Partyid = 0
                STax = 0
                CTax = 0
                K = 0
                N = 0
                TotTax = 0
                Autoid = 0
                autosid = 0
                refno = db.getTransactioncode(4)
                ' The party is written before anything else, so the name lookup for Partyid below
                ' finds a newly added party too. If this step fails, nothing else has been
                ' inserted and no rollback is needed.
                J = insrtpartyrecords()

                If J = 0 Then
                    Try
                        'checking main table for duplicating SaleID
                        If db.SelectData("Select count(SaleID) from SaleTableMain") = 0 Then
                            ' Each ID in this method is one more than the current maximum, or 1
                            ' when the table is empty. For example, if the highest SaleID is 41,
                            ' this sale gets 42.
                            maxid = 1
                        Else
                            maxid = db.SelectData("Select max(SaleID) as mid from SaleTableMain")
                            maxid = maxid + 1
                        End If
                        'getting the Partyid 
                        Partyid = db.SelectData("Select SellerPartyID from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
                        getorderno()
                        ' Discount type is stored as 1 when the percentage option is checked and 2
                        ' otherwise. The last argument stamps today's short date as the entry
                        ' date.
                        J = db.insrtsalemain(maxid, txtcashmemno.Text, dtsaledate.Text, txtofficeid.Text, Partyid, txtsaletotalvalue.Text, IIf(rdbtnperc.Checked, 1, 2), txtdiscfig.Text, txtdiscamt.Text, txtpayableamt.Text, txtamountpaid.Text, txtbalanceamt.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))

                        If J = 0 Then
                            'ReceiptID checking
                            If db.SelectData("Select count(ReceiptID) from ReceiptTable") = 0 Then
                                receiptid = 1
                            Else
                                receiptid = db.SelectData("Select max(ReceiptID) as mid from ReceiptTable")
                                receiptid = receiptid + 1
                            End If

                            ' The sale date is passed for both receipt dates. The receipt is
                            ' marked -1 when the balance is exactly zero and 0 when anything is
                            ' still owed.
                            J = db.insrtReceiptTable(receiptid, maxid, txtcashmemno.Text, dtsaledate.Text, dtsaledate.Text, txtofficeid.Text, Partyid, txtpayableamt.Text, CDbl(txtamountpaid.Text), 0, CDbl(txtbalanceamt.Text), IIf(Val(txtbalanceamt.Text) = 0, -1, 0), txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))

                            If J = 0 Then
                                ' A receipt-detail row is written only when some amount was paid.
                                ' With nothing paid, J stays 0 from the receipt insert and the
                                ' item loop still runs.
                                If Val(txtamountpaid.Text) > 0 Then
                                    receiptdetailsid = 0
                                    If db.SelectData("Select count(ReceiptDetailsID) from ReceiptDetailsTable") = 0 Then
                                        receiptdetailsid = 1
                                    Else
                                        receiptdetailsid = db.SelectData("Select max(ReceiptDetailsID) as mid from ReceiptDetailsTable")
                                        receiptdetailsid = receiptdetailsid + 1
                                    End If
                                    J = db.insrtReceiptDetailsTable(receiptdetailsid, receiptid, maxid, txtcashmemno.Text, dtsaledate.Text, dtsaledate.Text, txtofficeid.Text, Partyid, 1, "", "01/01/1900", "", "", "01/01/1900", "", txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                                End If

                                If J = 0 Then
                                For I = 0 To DataGridView.Rows.Count - 1
                                    ' Grid rows whose second cell has a red background are
                                    ' skipped. Because I + 1 is passed as the serial number,
                                    ' skipped rows leave gaps in the numbering.
                                    If DataGridView.Rows(I).Cells(1).Style.BackColor <> Color.Red Then
                                        'SaleDetailTable checking
                                        If db.SelectData("Select count(SaleDetailID) from SaleTableDetail") = 0 Then
                                            detailid = 1
                                        Else
                                            detailid = db.SelectData("Select max(SaleDetailID) as mid from SaleTableDetail")
                                            detailid = detailid + 1
                                        End If

                                        ' The cell positions are fixed. Cells 6 to 10 hold the
                                        ' item's location and product keys, cells 3, 4 and 5 hold
                                        ' quantity, rates and value, and cells 13 to 25 hold HSN
                                        ' and tax figures. Changing the grid's column order would
                                        ' break this call.
                                        J = db.insrtsaledetail(detailid, maxid, I + 1, CInt(DataGridView.Rows(I).Cells(6).Value), CInt(DataGridView.Rows(I).Cells(7).Value), CInt(DataGridView.Rows(I).Cells(8).Value), CInt(DataGridView.Rows(I).Cells(9).Value), CInt(DataGridView.Rows(I).Cells(10).Value),
                                                       CDbl(DataGridView.Rows(I).Cells(3).Value), CDbl(DataGridView.Rows(I).Cells(4).Value), CDbl(DataGridView.Rows(I).Cells(23).Value), CDbl(DataGridView.Rows(I).Cells(24).Value), CDbl(DataGridView.Rows(I).Cells(5).Value), CStr(DataGridView.Rows(I).Cells(13).Value), CDbl(DataGridView.Rows(I).Cells(14).Value), CDbl(DataGridView.Rows(I).Cells(15).Value),
                                                       CDbl(DataGridView.Rows(I).Cells(16).Value), CDbl(DataGridView.Rows(I).Cells(17).Value), CDbl(DataGridView.Rows(I).Cells(19).Value), CDbl(DataGridView.Rows(I).Cells(20).Value), CStr(DataGridView.Rows(I).Cells(25).Value))

                                        If J = 0 Then
                                            'EntryIntoStock table
                                            J = insrtstock(CInt(DataGridView.Rows(I).Cells(12).Value), CInt(DataGridView.Rows(I).Cells(6).Value), CInt(DataGridView.Rows(I).Cells(7).Value), CInt(DataGridView.Rows(I).Cells(8).Value), CDbl(DataGridView.Rows(I).Cells(9).Value), CInt(DataGridView.Rows(I).Cells(10).Value), dtsaledate.Text, CDbl(DataGridView.Rows(I).Cells(3).Value))
                                            If J = -1 Then
                                                deletetrans(maxid)
                                                MsgBox("Error in Sale Bill")
                                                ' Leaving the loop keeps J non-zero, so the code
                                                ' below reports the failure rather than saving a
                                                ' bill number.
                                                Exit For
                                            End If
                                        Else
                                            deletetrans(maxid)
                                            MsgBox("Error in Sale Bill")
                                            Exit For
                                        End If
                                    End If
                                Next
                                Else
                                    deletetrans(maxid)
                                End If
                            Else
                                deletetrans(maxid)
                            End If

                        Else
                            deletetrans(maxid)
                        End If

                    Catch ex As Exception
                        J = -1
                        deletetrans(maxid)
                    End Try
                End If

                If J = 0 Then
                    Dim billno As Integer = 0
                    ' The stored bill number for type 1 is incremented only after the whole save
                    ' succeeds. It is saved against the sale date.
                    billno = db.getBillnumber(1)
                    billno = billno + 1
                    db.updtbillnumber(billno, dtsaledate.Text, 1)
                    MsgBox("Sale Entry Saved Successfully")
                    ' Print_Sale refills the print grid and the form's amount boxes from the
                    ' database. The print button is shown just long enough to click it in code,
                    ' then hidden again.
                    PrintSalegrid.Rows.Clear()
                    btnPrint.Visible = True
                    Print_Sale(Partyid, txtcashmemno.Text)
                    btnPrint.PerformClick()
                    btnPrint.Visible = False

                Else
                    MsgBox("Error in saving Sale Entry")
                End If
                ' The form is cleared whether the save succeeded or failed.
                btncancel_Click(Nothing, e)
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 or the status from the update or insert call, and -1 if any exception occurs. A
    ''' party counts as existing when its name matches within the current office's company ID.
    ''' </summary>
    Private Function insrtpartyrecords()
        Dim J, UpdtedPartyid, Newpartyid As Integer
        J = 0
        UpdtedPartyid = 0
        Newpartyid = 0

        Try

            If db.SelectData("Select count(*) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
                ' An existing party is updated using the combo box's selected value as its ID. The
                ' address, contact, GST and state boxes overwrite the stored details.
                J = db.updtsellerparty(cmbpartyid.SelectedValue, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtgstno.Text, cmbstate.Text, txtstatecode.Text)
                UpdtedPartyid = cmbpartyid.SelectedValue
            Else
                'Checking SellerPartyMaster Table for SellerPartyID
                If db.SelectData("Select count(*) from SellerPartyMaster") = 0 Then
                    UpdtedPartyid = 1
                Else
                    ' A new party gets the next ID across all companies, not just this one.
                    UpdtedPartyid = db.SelectData("Select max(SellerPartyID) as mid from SellerPartyMaster")
                    UpdtedPartyid = UpdtedPartyid + 1
                End If
                'Inserting data into SellerPartyMaster table using insrtsellerparty function
                J = db.insrtsellerparty(UpdtedPartyid, CInt(txtofficeid.Text), cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtgstno.Text, cmbstate.Text, txtstatecode.Text)
            End If

        Catch ex As Exception
            J = -1
        End Try
        Return J
    End Function
    ''' <summary>
    ''' Removes the detail, receipt and header rows by sale ID, and receipt-detail rows by cash memo
    ''' number. Details are deleted before the header they belong to.
    ''' </summary>
    Private Sub deletetrans(ByVal Maxid As Double)
        db.SelectData("Delete from SaleTableDetail where SaleID=" & Maxid)
        db.SelectData("Delete from ReceiptTable where SaleID=" & Maxid)
        db.SelectData("Delete from SaleTableMain where SaleID=" & Maxid)
        db.SelectData("Delete from ReceiptDetailsTable where CashMemoNumb='" & Replace(txtcashmemno.Text, "'", "''") & "'")
    End Sub
    Private Sub txtamountpaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtamountpaid.TextChanged
        Dim mainbalance As Double
        ' Val treats a blank box as 0, so clearing the paid box shows the whole payable amount as
        ' the balance.
        mainbalance = Val(txtpayableamt.Text) - Val(txtamountpaid.Text)
        ' Rounding to a whole number uses banker's rounding. For example, 1050.40 payable minus
        ' 1000 paid gives 50.4, which rounds to 50 and shows as "50.00". A difference of 50.5 also
        ' becomes 50, while 51.5 becomes 52.
        mainbalance = Math.Round(mainbalance, 0)
        txtbalanceamt.Text = Format(Val(mainbalance), "0.00")
    End Sub
    ''' <summary>
    ''' Loads every detail line of the bill for this party and cash memo number, ordered by serial
    ''' number. It copies the header figures from the first row into the form's boxes and builds one
    ''' print-grid line per detail.
    ''' </summary>
    Private Sub Print_Sale(ByVal partyid As Integer, ByVal cshmemo As String)
        Dim dtPrintsale As DataTable
        Dim Sqlq1 As String
        Dim z As String
        Dim i, p1, nrows As Integer


        Sqlq1 = "SELECT CashMemoNumb, Format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyID, TotalSaleAmount, DiscountType, Discountfigure, DiscountAmount, "
        Sqlq1 = Sqlq1 & " GrandtotalAmount, PaidAmount, BalanceAmount, SaleTableMain.CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice,"
        Sqlq1 = Sqlq1 & " TotalSalePrice, HSNCode, SGSTPerc, SGSTAmt, CGSTPerc, CGSTAmt, PregstRate, BillValue"
        Sqlq1 = Sqlq1 & " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
        ' The cash memo text has its single quotes doubled so the name compares correctly inside
        ' the SQL literal.
        Sqlq1 = Sqlq1 & " where SellerPartyID=" & partyid & " and CashMemoNumb='" & Replace(cshmemo, "'", "''") & "'"
        Sqlq1 = Sqlq1 & " Order by SLno"

        dtPrintsale = cmn.load_datatable(Sqlq1)
        If dtPrintsale.Rows.Count > 0 Then
            PrintSalegrid.Rows.Clear()
            dtsaledate.Text = dtPrintsale.Rows(0)("CashMemoDate1").ToString
            txtsaletotalvalue.Text = dtPrintsale.Rows(0)("TotalSaleAmount").ToString
            ' Discount type 1 is the percentage form, so the figure is shown with " %" appended.
            If Val(dtPrintsale.Rows(0)("DiscountType").ToString) = 1 Then
                txtdiscfig.Text = dtPrintsale.Rows(0)("Discountfigure").ToString & " %"
            Else
                txtdiscfig.Text = dtPrintsale.Rows(0)("Discountfigure").ToString
            End If

            txtdiscamt.Text = dtPrintsale.Rows(0)("DiscountAmount").ToString
            txtpayableamt.Text = dtPrintsale.Rows(0)("GrandtotalAmount").ToString
            txtamountpaid.Text = dtPrintsale.Rows(0)("PaidAmount").ToString
            txtbalanceamt.Text = dtPrintsale.Rows(0)("BalanceAmount").ToString

            nrows = dtPrintsale.Rows.Count - 1
            p1 = 0
            ' z is a string counter. The addition converts it to a number and back, so lines are
            ' numbered 1, 2, 3 in query order.
            z = 0
            ' The bill prints 11 cells per line: SL, name, HSN, qty, rate, value, SGST % and amount,
            ' CGST % and amount, line total.
            PrintSalegrid.ColumnCount = 11
            For i = 0 To dtPrintsale.Rows.Count - 1
                Dim row As String() = New String(10) {}
                z = z + 1
                row(0) = z
                ' The product name comes from the four product keys of each detail row.
                row(1) = db.getProductName(CInt(dtPrintsale.Rows(i)("GroupID").ToString), CInt(dtPrintsale.Rows(i)("ProductCompanyID").ToString), CInt(dtPrintsale.Rows(i)("ProductID").ToString), CInt(dtPrintsale.Rows(i)("ProductItemID").ToString))
                row(2) = dtPrintsale.Rows(i)("HSNCode").ToString
                row(3) = dtPrintsale.Rows(i)("Quantity").ToString
                row(4) = dtPrintsale.Rows(i)("PregstRate").ToString
                row(5) = dtPrintsale.Rows(i)("BillValue").ToString
                row(6) = dtPrintsale.Rows(i)("SGSTPerc").ToString
                row(7) = dtPrintsale.Rows(i)("SGSTAmt").ToString
                row(8) = dtPrintsale.Rows(i)("CGSTPerc").ToString
                row(9) = dtPrintsale.Rows(i)("CGSTAmt").ToString
                ' Val turns the line total into a number, and a blank or non-numeric value becomes
                ' 0.
                row(10) = Val(dtPrintsale.Rows(i)("TotalSalePrice").ToString)
                PrintSalegrid.Rows.Add(row)
            Next


        End If

    End Sub
    ''' <summary>
    ''' When focus leaves the state box, its text is upper-cased and used to look up the state code
    ''' from an existing party in that state. A blank box leaves the code box unchanged.
    ''' </summary>
    Private Sub cmbstate_AfterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbstate.LostFocus
        Dim sqlq As String
        sqlq = ""
        If cmbstate.Text <> "" Then
            cmbstate.Text = cmbstate.Text.ToUpper
            sqlq = "Select StateCode from SellerPartyMaster where PartyState='" & Replace(cmbstate.Text, "'", "''") & "'"
            txtstatecode.Text = db.SelectData(sqlq)
        End If

    End Sub
End Class
