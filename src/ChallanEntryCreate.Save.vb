' Saves a challan typed into this form and prepares it for printing. The submit handler first
' validates the form, checks permission and writes party records. It then adds a main row, a
' consignor row and one detail row per usable grid line, and adjusts stock through insrtstock for
' each line. Every step reports 0 for success and -1 for failure, and any failure stops the steps
' after it. Print_Sale rebuilds PrintSalegrid from the saved rows. The print button opens
' Pdcreport in a preview, and the BeginPrint handler resets the page and record counters before
' each run.
Imports System.Drawing.Printing

Partial Public Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the save steps in a fixed order, each gated by stockresult being 0: party records, main
    ''' row, consignor row, then detail and stock per grid row. The form is reset through
    ''' btncancel_Click at the end on every path, including a failed check or missing permission.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        Dim k As Integer
        Dim detailid As Integer
        Dim challanid As Integer
        Dim partyid As Integer
        Dim stockresult As Integer
        Dim consignorid As Integer
        ' A nonzero result from fullverify saves nothing, but the form is still reset at the end
        ' of the handler.
        If (fullverify() = 0) Then
            challanid = 0
            detailid = 0
            stockresult = 0
            partyid = 0
            consignorid = 0
            ' A result of -1 from GetPermission grants access. Any other value shows a message and
            ' closes the form.
            If (db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1) Then

                ' A nonzero result skips every challan write and also the bill-number update.
                stockresult = insrtpartyrecords()
                If (stockresult = 0) Then

                    ' IDs come from count-then-max: an empty table gives 1, otherwise max plus
                    ' one, e.g. a max of 41 gives 42. The consignor, detail, stock and transaction
                    ' IDs below use the same pattern.
                    If (db.SelectData("Select count(ChallanID) from ChallanTableMain") = 0) Then
                        challanid = 1
                    Else
                        challanid = db.SelectData("Select max(ChallanID) as mid from ChallanTableMain")
                        challanid = challanid + 1
                    End If
                    ' Quotes in the party name are doubled so the literal stays intact, e.g.
                    ' O'Neil becomes O''Neil.
                    partyid = db.SelectData("Select SellerPartyID from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
                    ' The current date in short format is passed as the last argument, and 0 is
                    ' passed in the sixth position.
                    stockresult = db.insrtChallanmain(challanid, txtcashmemno.Text, dtsaledate.Text, txtofficeid.Text, partyid, 0, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                    If (stockresult = 0) Then

                        If (db.SelectData("Select count(ChallanConsignorID) from ChallanTableConsignorDetails") = 0) Then
                            consignorid = 1
                        Else
                            consignorid = db.SelectData("Select max(ChallanConsignorID) as mid from ChallanTableConsignorDetails")
                            consignorid = consignorid + 1
                        End If
                        ' The consignor row is linked to the challan through challanid, so it has
                        ' to be written after the main row.
                        stockresult = db.insrtChallanConsignor(consignorid, challanid, txtorderno.Text, dtorderdate.Text, txtdespatchedthru.Text, dtdespatcheddate.Text, txtdrivername.Text, txtdisclaimer.Text, txtwarranty.Text)
                        If (stockresult = 0) Then
                            ' Every grid row is visited, but only rows that pass the colour test
                            ' below are saved.
                            For k = 0 To DataGridView.Rows.Count - 1
                                ' Rows whose column 1 background is red are skipped entirely, with
                                ' no detail row and no stock change.
                                If DataGridView.Rows(k).Cells(1).Style.BackColor <> Color.Red Then
                                    ' The detail ID is recomputed on every row because each insert
                                    ' raises the table's max.
                                    If db.SelectData("Select count(ChallanDetailID) from ChallanTableDetail") = 0 Then
                                        detailid = 1
                                    Else
                                        detailid = db.SelectData("Select max(ChallanDetailID) as mid from ChallanTableDetail")
                                        detailid = detailid + 1
                                    End If
                                    ' k + 1 is the row's serial number, so skipped red rows leave
                                    ' gaps in the numbering. Column 12 is the godown, columns 3 to
                                    ' 6 are the group, company, product and item, column 2 is the
                                    ' quantity and column 11 is text.
                                    stockresult = db.insrtChallandetail(detailid, challanid, k + 1, CInt(DataGridView.Rows(k).Cells(12).Value), CInt(DataGridView.Rows(k).Cells(3).Value), CInt(DataGridView.Rows(k).Cells(4).Value), CInt(DataGridView.Rows(k).Cells(5).Value), CInt(DataGridView.Rows(k).Cells(6).Value), CDbl(DataGridView.Rows(k).Cells(2).Value), CStr(DataGridView.Rows(k).Cells(11).Value))
                                    ' On failure, deletetrans is called for this challan and the
                                    ' loop is left. stockresult stays -1, so the bill number is
                                    ' not advanced.
                                    If stockresult = -1 Then
                                        deletetrans(challanid)
                                        GoTo GoToLine
                                    End If
                                    ' The same columns are reused for stock, except that column 5
                                    ' is converted with CDbl here, while the detail insert used
                                    ' CInt.
                                    stockresult = insrtstock(CInt(txtofficeid.Text), CInt(DataGridView.Rows(k).Cells(12).Value), CInt(DataGridView.Rows(k).Cells(3).Value), CInt(DataGridView.Rows(k).Cells(4).Value), CDbl(DataGridView.Rows(k).Cells(5).Value), CInt(DataGridView.Rows(k).Cells(6).Value), dtsaledate.Text, CDbl(DataGridView.Rows(k).Cells(2).Value))
                                    ' Only a stock failure shows a message; a detail-insert
                                    ' failure is silent.
                                    If stockresult = -1 Then
                                        deletetrans(challanid)
                                        MsgBox("Error in Sale Bill")
                                        GoTo GoToLine
                                    End If
                                End If
                            Next
GoToLine:
                        End If
                    End If
                End If

                ' This block is reached with 0 only if every step succeeded. A grid with no
                ' non-red rows also leaves 0 from the consignor insert.
                If stockresult = 0 Then
                    Dim Num As Integer = 0
                    ' Bill counter 8 is read, incremented and written back with the sale date.
                    Num = db.getBillnumber(8)

                    Num = Num + 1

                    db.updtbillnumber(Num, dtsaledate.Text, 8)
                    MsgBox("Challan Entry Saved Successfully")
                End If

            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)
            End If
        End If
        btncancel_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Returns 0 on success and -1 on failure, and any exception also yields -1. mindex chooses the
    ''' path: 0 creates a new StockMain row plus its first transaction, and -1 appends a transaction
    ''' to an existing row.
    ''' </summary>
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Double, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double)
        Dim res As Integer = 0
        Dim stockid As Double = 0
        Dim stocktransid As Double = 0
        Dim mindex As Integer = 0
        Dim lastStock As Double
        Dim clstock As Double
        Dim qty As Double 'count of Items
        Dim trans As String
        Try
            ' When StockMain is empty, the ID is 1 and no match check is made.
            If db.SelectData("Select count(StockID) from StockMain") = 0 Then

                stockid = 1
            Else
                ' A row already exists if the office, godown, group, product company, product and
                ' item all match.
                If CDbl(db.SelectData("Select count(StockID) from StockMain where CompanyID=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & compid & " and ProductID =" & prodid & " and ProductItemID =" & proditmid)) > 0 Then
                    mindex = -1
                Else
                    stockid = db.SelectData("Select max(StockID) as mid from StockMain")
                    stockid = stockid + 1

                End If
            End If
            If mindex = 0 Then

                res = db.insrtstockmain(stockid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, quantity)
                If res = 0 Then
                    ' A new stock starts from 0, so the closing stock is just plus or minus the
                    ' quantity.
                    lastStock = 0 : clstock = 0 : qty = 0
                    trans = db.getTransactioncode(4)

                    qty = Val(quantity)
                    ' The transaction code for type 4 is fetched a second time here, and this
                    ' value is the one used.
                    trans = db.getTransactioncode(4)
                    ' Codes in the first list add to stock and codes in the second list subtract.
                    ' Any other code leaves the closing stock at 0. For example, SALE with a
                    ' quantity of 5 gives a closing stock of -5, while PUR gives 5.
                    Select Case trans
                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                            clstock = lastStock + qty
                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                            clstock = lastStock - qty
                    End Select

                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then

                        stocktransid = 1
                    Else
                        stocktransid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                        stocktransid = stocktransid + 1

                    End If
                    res = db.insrtstocktransact(stocktransid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, lastStock, qty, clstock, trans)
                    ' If the transaction insert fails, the StockMain row just created is deleted,
                    ' and res stays -1.
                    If res = -1 Then
                        db.SelectData("Delete from StockMain Where StockID=" & stockid)
                    End If
                End If
            Else


                Dim lstock As Double = 0
                Dim namt As Double = 0
                Dim trntype As String
                Dim qutty As Double
                Dim strsql1 As String
                trntype = db.getTransactioncode(4)
                qutty = quantity

                ' Groups the rows by ClosingStock and orders the groups by their highest
                ' transaction ID, ascending. The value SelectData returns from this query becomes
                ' the opening stock, lstock.
                strsql1 = " SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction"
                strsql1 &= " WHERE StockTransaction.CompanyID =" & officeid
                strsql1 &= " And StockTransaction.GodownId=" & godwnid
                strsql1 &= " And StockTransaction.GroupID =" & grpid
                strsql1 &= " And StockTransaction.ProductCompanyID =" & compid
                strsql1 &= " And StockTransaction.ProductID =" & prodid
                strsql1 &= " And ProductItemID =" & proditmid
                strsql1 &= " GROUP BY StockTransaction.ClosingStock ORDER BY Max(StockTransactionID) "

                lstock = db.SelectData(strsql1)

                trntype = db.getTransactioncode(4)

                ' Uses the same add and subtract lists as the new-stock path, e.g. lstock 20 with
                ' SALE and a quantity of 3 gives namt 17.
                Select Case trntype

                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                        namt = lstock + qutty
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        namt = lstock - qutty
                End Select
                If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then

                    stocktransid = 1
                Else
                    stocktransid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                    stocktransid = stocktransid + 1

                End If

                ' The transaction records lstock as the opening stock, the quantity, and namt as
                ' the closing stock.
                res = db.insrtstocktransact(stocktransid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, lstock, qutty, namt, trntype)
                ' On success, StockMain takes the new closing stock. On failure, it is updated
                ' with the previous lstock and -1 is returned.
                If res = 0 Then
                    res = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, namt)
                Else
                    db.Updatestockmain_whenerror(officeid, godwnid, grpid, compid, prodid, proditmid, lstock)
                    res = -1
                End If
            End If
        Catch ex As Exception
            res = -1
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Loads the joined main and detail rows for one party and challan number, ordered by SLno, and
    ''' rebuilds PrintSalegrid from them. The date is formatted dd/MM/yyyy by the query itself.
    ''' </summary>
    Private Sub Print_Sale(ByVal partyid As Integer, ByVal cshmemo As String)
        Dim tmpTable As DataTable
        Dim strsql As String
        Dim k As Integer
        Dim cnt As Integer
        strsql = "SELECT ChallanNumb, Format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, SellerPartyID, TotalSaleAmount, DiscountAmount, OfferDiscountAmount, "
        strsql &= " GrandtotalAmount, PaidAmount, BalanceAmount, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice,"
        strsql &= " YNVat, VATID, VatAmount, TotalSalePrice, Description, OfferSettingsID"
        strsql &= " FROM ChallanTableMain INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
        strsql &= " where SellerPartyID=" & partyid & " and ChallanNumb='" & Replace(cshmemo, "'", "''") & "'"
        strsql &= " Order by SLno"

        tmpTable = cmn.load_datatable(strsql)

        ' When no rows match, the grid and the date are left as they were.
        If (tmpTable.Rows.Count > 0) Then
            PrintSalegrid.Rows.Clear()

            ' The sale date on the form is taken from the first row.
            dtsaledate.Text = tmpTable.Rows(0).Item("ChallanDate1").ToString
            Dim flag As Integer
            cnt = tmpTable.Rows.Count - 1
            flag = 0
            Dim SLno As String
            ' SLno is a string that is incremented through implicit conversion, so "0" + 1 gives
            ' 1, then 2, and so on.
            SLno = 0
            For k = 0 To tmpTable.Rows.Count - 1
                ' Room is made for 21 cells, but only cells 0 to 7 are filled.
                Dim grid1(20) As String
                SLno = SLno + 1
                ' The last row is checked first, so the look-ahead at k + 1 below never goes past
                ' the end of the table.
                If k = cnt Then
                    grid1(0) = SLno
                    grid1(1) = db.getProductName(CInt(tmpTable.Rows(k).Item("GroupID").ToString), CInt(tmpTable.Rows(k).Item("ProductCompanyID").ToString), CInt(tmpTable.Rows(k).Item("ProductID").ToString), CInt(tmpTable.Rows(k).Item("ProductItemID").ToString))
                    grid1(2) = tmpTable.Rows(k).Item("Quantity").ToString
                    grid1(3) = tmpTable.Rows(k).Item("UnitPrice").ToString
                    grid1(4) = IIf(CBool(tmpTable.Rows(k).Item("YNVat").ToString), "Yes", "No")
                    grid1(5) = db.getvatperc(CInt(tmpTable.Rows(k).Item("VATID").ToString))
                    grid1(6) = tmpTable.Rows(k).Item("VatAmount").ToString
                    grid1(7) = tmpTable.Rows(k).Item("TotalSalePrice").ToString

                    PrintSalegrid.Rows.Add(grid1)

                ElseIf (tmpTable.Rows(k + 1).Item("Description").ToString = "ZZZZZ" And flag = 0) Then

                    ' This branch runs when the next row's Description is ZZZZZ and no header has
                    ' been added yet. The current row is followed by one "Offers :" row. For
                    ' example, rows A, B and C, where C is the first ZZZZZ row, print as A, B,
                    ' Offers :, C.
                    grid1(0) = SLno
                    grid1(1) = db.getProductName(CInt(tmpTable.Rows(k).Item("GroupID").ToString), CInt(tmpTable.Rows(k).Item("ProductCompanyID").ToString), CInt(tmpTable.Rows(k).Item("ProductID").ToString), CInt(tmpTable.Rows(k).Item("ProductItemID").ToString))
                    grid1(2) = tmpTable.Rows(k).Item("Quantity").ToString
                    grid1(3) = tmpTable.Rows(k).Item("UnitPrice").ToString
                    grid1(4) = IIf(CBool(tmpTable.Rows(k).Item("YNVat").ToString), "Yes", "No")
                    grid1(5) = db.getvatperc(CInt(tmpTable.Rows(k).Item("VATID").ToString))
                    grid1(6) = tmpTable.Rows(k).Item("VatAmount").ToString
                    grid1(7) = tmpTable.Rows(k).Item("TotalSalePrice").ToString

                    PrintSalegrid.Rows.Add(grid1)

                    Dim grid2(20) As String
                    grid2(0) = ""
                    grid2(1) = "Offers :"
                    grid2(2) = ""
                    grid2(3) = ""
                    grid2(4) = ""
                    grid2(5) = ""
                    grid2(6) = ""
                    grid2(7) = ""
                    PrintSalegrid.Rows.Add(grid2)
                    ' Setting flag to -1 means later ZZZZZ rows add no further header.
                    flag = -1
                Else
                    ' Every other row gets the same eight cells, with the product name and VAT
                    ' percentage looked up by ID.
                    grid1(0) = SLno
                    grid1(1) = db.getProductName(CInt(tmpTable.Rows(k).Item("GroupID").ToString), CInt(tmpTable.Rows(k).Item("ProductCompanyID").ToString), CInt(tmpTable.Rows(k).Item("ProductID").ToString), CInt(tmpTable.Rows(k).Item("ProductItemID").ToString))
                    grid1(2) = tmpTable.Rows(k).Item("Quantity").ToString
                    grid1(3) = tmpTable.Rows(k).Item("UnitPrice").ToString
                    grid1(4) = IIf(CBool(tmpTable.Rows(k).Item("YNVat").ToString), "Yes", "No")
                    grid1(5) = db.getvatperc(CInt(tmpTable.Rows(k).Item("VATID").ToString))
                    grid1(6) = tmpTable.Rows(k).Item("VatAmount").ToString
                    grid1(7) = tmpTable.Rows(k).Item("TotalSalePrice").ToString

                    PrintSalegrid.Rows.Add(grid1)

                End If

            Next

        End If


    End Sub


    ''' <summary>
    ''' Points both the print dialog and the preview at Pdcreport. The preview opens only if the
    ''' user confirms the dialog with OK.
    ''' </summary>
    Private Sub BTNPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim printDialog As New PrintDialog
        printDialog.Document = Pdcreport
        dlgPreview.Document = Pdcreport
        printDialog.AllowSomePages = True
        printDialog.Document = Pdcreport
        Dim result As DialogResult = printDialog.ShowDialog()
        If result = DialogResult.OK Then
            Printbill(Nothing, e)

        End If
    End Sub

    ''' <summary>
    ''' These form-level counters start again from zero on every print run, including each preview
    ''' render.
    ''' </summary>
    Private Sub pdcReport_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        PageNumber = 0
        RecordIndex = 0
    End Sub

    Private Sub Printbill(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Paper sizes and margins are in hundredths of an inch, so this is 8.5 by 10 inches. The
        ' margins are 0.30 inch left and right and 0.25 inch top and bottom.
        Pdcreport.DefaultPageSettings.PaperSize = New PaperSize("Custom", 850, 1000)
        Pdcreport.DefaultPageSettings.Margins = New Margins(30, 30, 25, 25)
        ' The preview opens maximised at a zoom of 1, which is 100 percent.
        dlgPreview.FindForm.WindowState = FormWindowState.Maximized
        dlgPreview.PrintPreviewControl.Zoom = 1
        dlgPreview.ShowDialog()
    End Sub
End Class
