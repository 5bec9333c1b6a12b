' Records stock movements for a sale entry and prints the bill. insrtstock keeps one StockMain row
' per company, godown, group, product company, product and item. For each movement it appends a
' StockTransaction row whose closing stock is the previous balance, moved by the quantity in the
' direction set by the code from getTransactioncode(4). New IDs in both tables are the current
' maximum plus one. Printing goes through a print dialog, then a maximized preview of Pdcreport.
Imports System.Drawing.Printing

Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 on success and -1 on failure, except that on the existing-key path it returns
    ''' whatever Updatestockmain_whenCorrect returns. mid selects the path: 0 means the key has no
    ''' StockMain row yet, and -1 means it has one.
    ''' </summary>
    Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Double, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double)
        Dim res As Integer = 0
        Dim scount As Double = 0
        Dim stransactcount As Double = 0
        Dim mid As Integer = 0
        Try
            ' An empty table starts IDs at 1, because max(StockID) would give nothing to add to.
            If db.SelectData("Select count(StockID) from StockMain") = 0 Then
                scount = 1
            Else
                ' If a row already exists for the full key, the call takes the update path and
                ' scount stays 0.
                If db.SelectData("Select count(StockID) from StockMain where CompanyID=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & compid & " and ProductID =" & prodid & " and ProductItemID =" & proditmid & "") > 0 Then
                    mid = -1
                Else
                    ' Next ID is the maximum plus one, so a maximum of 41 gives 42.
                    scount = db.SelectData("Select max(StockID) as mid from StockMain")
                    scount += 1
                End If
            End If

            If mid = 0 Then
                res = db.insrtstockmain(scount, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, quantity)
                ' The transaction is written only after the StockMain row exists, and a new key
                ' starts from an opening stock of 0.
                If res = 0 Then
                    Dim openingstock As Double = 0
                    Dim cstock As Double = 0
                    Dim trancode As String
                    Dim transqty As Double = 0

                    trancode = db.getTransactioncode(4)
                    transqty = Val(quantity)


                    trancode = db.getTransactioncode(4)
                    ' Inbound codes add the quantity and outbound codes subtract it, so for a new
                    ' key with quantity 5, PUR gives 5 and SALE gives -5. A code in neither list
                    ' leaves closing stock at 0.
                    Select Case trancode
                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                            cstock = openingstock + transqty
                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                            cstock = openingstock - transqty
                    End Select

                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                        stransactcount = 1
                    Else
                        stransactcount = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                        stransactcount += 1
                    End If
                    res = db.insrtstocktransact(stransactcount, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, openingstock, transqty, cstock, trancode)

                    ' Removing the StockMain row just inserted keeps a new key from existing
                    ' without its first transaction.
                    If res = -1 Then
                        db.SelectData("Delete from StockMain Where StockID=" & scount)
                    End If
                End If
            Else

                Dim cstock As Double = 0
                Dim openingstock As Double = 0
                Dim trancode As String
                Dim transqty As Double = 0
                Dim strsql As String
                trancode = db.getTransactioncode(4)
                transqty = quantity
                strsql = " SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction"
                strsql = strsql & " WHERE StockTransaction.CompanyID =" & officeid & ""
                strsql = strsql & " And StockTransaction.GodownId=" & godwnid & ""
                strsql = strsql & " And StockTransaction.GroupID =" & grpid & ""
                strsql = strsql & " And StockTransaction.ProductCompanyID =" & compid & ""
                strsql = strsql & " And StockTransaction.ProductID =" & prodid & ""
                strsql = strsql & " And ProductItemID =" & proditmid & ""
                strsql = strsql & " GROUP BY StockTransaction.ClosingStock ORDER BY Max(StockTransactionID) "
                ' The opening balance is read from this key's earlier ClosingStock values, grouped
                ' by value and ordered by the highest transaction ID for each value.
                openingstock = db.SelectData(strsql)

                trancode = db.getTransactioncode(4)
                ' The same direction rule applies to the stored balance: opening 10 with quantity
                ' 3 gives 7 for SALE and 13 for PUR.
                Select Case trancode
                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                        cstock = openingstock + transqty
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        cstock = openingstock - transqty
                End Select

                If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                    stransactcount = 1
                Else
                    stransactcount = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                    stransactcount += 1
                End If

                res = db.insrtstocktransact(stransactcount, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, openingstock, transqty, cstock, trancode)
                If res = 0 Then
                    ' StockMain is updated only after the transaction row is written, so its
                    ' balance takes the new closing stock.
                    res = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, cstock)
                Else
                    ' If the transaction insert fails, StockMain is given the opening stock again
                    ' and the call reports -1.
                    db.Updatestockmain_whenerror(officeid, godwnid, grpid, compid, prodid, proditmid, openingstock)
                    res = -1
                End If
            End If
        Catch ex As Exception
            ' Any exception is reported as -1; a StockMain row added by this call is removed so the
            ' key is not left without a transaction.
            If mid = 0 AndAlso res = 0 AndAlso scount > 0 Then
                db.SelectData("Delete from StockMain Where StockID=" & scount)
            End If
            res = -1
        End Try

        Return res
    End Function

    Private Sub BTNPRINT_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim p As New PrintDialog
        p.Document = Pdcreport
        dlgPreview.Document = Pdcreport
        p.AllowSomePages = True
        p.Document = Pdcreport
        ' Confirming the dialog opens the preview rather than printing directly.
        Dim result As DialogResult = p.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            Printbill(Nothing, e)
        End If

    End Sub
    Private Sub pdcReport_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        ' BeginPrint fires at the start of each print or preview pass, so PageNumber and
        ' RecordIndex restart at 0 every time.
        PageNumber = 0
        RecordIndex = 0
    End Sub
    Private Sub Printbill(sender As Object, e As EventArgs)
        ' PaperSize and Margins are in hundredths of an inch, so the page is 8.5 by 10 inches,
        ' with 0.3-inch side margins and 0.25-inch top and bottom margins.
        Pdcreport.DefaultPageSettings.PaperSize = New PaperSize("Custom", 850, 1000)
        Pdcreport.DefaultPageSettings.Margins = New Margins(30, 30, 25, 25)
        dlgPreview.FindForm().WindowState = FormWindowState.Maximized
        ' A zoom of 1 shows the page at actual size.
        dlgPreview.PrintPreviewControl.Zoom = 1
        dlgPreview.ShowDialog()
    End Sub

End Class
