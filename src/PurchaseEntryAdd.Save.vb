' Saves a purchase entry from this form and moves the cursor through its entry fields. The submit
' handler first writes or updates the supplier party record, then a purchase header, a payment row
' and, for each grid line not painted red, a purchase detail row plus a stock movement through
' insrtstock. Every new key is one more than the table's current maximum, or 1 when the table is
' empty. Status values pass between steps as 0 to carry on and -1 for failure; on failure the
' handler calls deletetrans or deletes header and detail rows for the purchase key. The KeyDown
' handlers move focus on Enter or Tab, and the party and product handlers fill dependent fields
' from the master tables.
Partial Public Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    'Insert Into Stock Main and Stock Transaction
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Double, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double)
        ' The result is the status returned by the last db call made, forced to -1 when an
        ' exception is caught or when the transaction insert fails on the existing-row path. A
        ' combination with no StockMain row gets a new StockMain row and an opening transaction
        ' from zero; an existing combination gets a transaction continuing from its recorded
        ' closing stock, and then its StockMain total is updated.
        Dim stckmnid As Integer = 0
        Dim msid As Double = 0
        Dim tsid As Double = 0
        ' chk becomes -1 only when a StockMain row already matches the same company, godown,
        ' group, product company, product and item, and that selects the update path below.
        Dim chk As Integer = 0
        Try
            ' With StockMain empty, the first key is 1 and the match check is skipped, since no
            ' row can exist yet.
            If db.SelectData("Select count(StockID) from StockMain") = 0 Then
                msid = 1
            Else
                If db.SelectData("Select count(StockID) from StockMain where CompanyID=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & compid & " and ProductID =" & prodid & " and ProductItemID =" & proditmid) > 0 Then
                    chk = -1
                Else
                    ' The new key is the maximum plus one, not the count; for example, a maximum
                    ' of 41 gives 42, so gaps left by deleted rows are never reused.
                    msid = db.SelectData("Select max(StockID) as mid from StockMain")
                    msid = msid + 1
                End If
            End If
            If chk = 0 Then
                ' First stock row for this combination; the transaction below is written only when
                ' this insert returns 0.
                stckmnid = db.insrtstockmain(msid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, quantity)
                If stckmnid = 0 Then
                    ' Opening stock stays 0 here, so closing stock is just plus or minus the
                    ' quantity; a purchase of 10 gives a closing of 10.
                    Dim opstck As Double = 0
                    Dim clstck As Double = 0
                    Dim qty As Double = 0
                    Dim tcode As String
                    tcode = db.getTransactioncode(1)
                    qty = Val(quantity)
                    tcode = db.getTransactioncode(1)
                    ' Codes in the first list add the quantity and codes in the second subtract
                    ' it; any other code leaves clstck at its starting 0.
                    Select Case tcode
                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                            clstck = opstck + qty
                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                            clstck = opstck - qty
                    End Select
                    ' Transaction keys follow the same maximum-plus-one rule, starting at 1 on an
                    ' empty table.
                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                        tsid = 1
                    Else
                        tsid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                        tsid = tsid + 1
                    End If
                    stckmnid = db.insrtstocktransact(tsid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, opstck, qty, clstck, tcode)
                    ' If the opening transaction cannot be written, the StockMain row just created
                    ' under msid is removed so it does not stand without a transaction, and -1 is
                    ' returned.
                    If stckmnid = -1 Then
                        db.SelectData("Delete from StockMain Where StockID=" & msid)
                    End If
                End If
            Else
                ' Existing-combination path: the opening stock is taken from this combination's
                ' transaction history instead of starting at zero.
                Dim opsstock As Double = 0
                Dim clsstock As Double = 0
                Dim tcode As String
                Dim cquantity As Double
                Dim strqry As String
                tcode = db.getTransactioncode(2)
                cquantity = quantity
                ' Grouping by ClosingStock lists each distinct closing value once, with the
                ' highest transaction id that carried it, ordered by that id ascending.
                strqry = " SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction"
                strqry = strqry & " WHERE StockTransaction.CompanyID =" & officeid
                strqry = strqry & " And StockTransaction.GodownId=" & godwnid
                strqry = strqry & " And StockTransaction.GroupID =" & grpid
                strqry = strqry & " And StockTransaction.ProductCompanyID =" & compid
                strqry = strqry & " And StockTransaction.ProductID =" & prodid
                strqry = strqry & " And ProductItemID =" & proditmid
                strqry = strqry & " GROUP BY StockTransaction.ClosingStock ORDER BY Max(StockTransactionID) "
                opsstock = db.SelectData(strqry)
                tcode = db.getTransactioncode(2)
                ' For example, an opening of 25 with a purchase of 10 gives 35, and a sale of 10
                ' gives 15; an unlisted code leaves clsstock at 0 whatever the opening was.
                Select Case tcode
                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                        clsstock = opsstock + cquantity
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        clsstock = opsstock - cquantity
                End Select
                'Stock Details Update
                If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                    tsid = 1
                Else
                    tsid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                    tsid = tsid + 1
                End If
                ' The transaction is written before StockMain is touched, and only a 0 result
                ' moves the StockMain total to the new closing stock.
                stckmnid = db.insrtstocktransact(tsid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, opsstock, cquantity, clsstock, tcode)
                If stckmnid = 0 Then
                    stckmnid = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, clsstock)
                Else
                    ' On a failed insert, StockMain is passed the opening stock, the value before
                    ' this movement, and the function reports -1.
                    db.Updatestockmain_whenerror(officeid, godwnid, grpid, compid, prodid, proditmid, opsstock)
                    stckmnid = -1
                End If
            End If
        Catch ex As Exception
            ' An exception on either path yields -1, which the submit handler treats as a failed
            ' line.
            stckmnid = -1
        End Try
        Return stckmnid
    End Function

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' The calculate handler runs before validation, so whatever it computes is already in the
        ' form when fullverify and the inserts read it.
        btncalculate_Click(Nothing, e)
        Dim cnt As Integer
        Dim delcnt As Integer 'To find out the no of transaction that got deleted
        Dim qty As Double
        Dim prid As Double
        Dim oprid As Double
        Dim pmid As Double
        Dim pvid As Integer
        Dim paymentid As Double
        Dim tstr As String
        Dim chkchk As Integer
        Dim lprice As Double
        Dim value As Double
        Dim purchval As Double
        Dim cnt2 As Integer
        Dim ro As Integer
        ' When fullverify returns nonzero, nothing is saved, no message comes from here and the
        ' form is not cleared.
        If fullverify() = 0 Then
            ' A result of -1 from GetPermission for this module and right 1 lets the save go
            ' ahead; any other value shows the refusal below.
            If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then
                pvid = 0
                pmid = 0
                prid = 0
                chkchk = 0
                paymentid = 0
                qty = 0
                oprid = 0
                delcnt = 0
                ro = 0
                lprice = 0
                value = 0
                purchval = 0
                tstr = db.getTransactioncode(2)
                ' The party record is written first, and its status gates every later write; a
                ' nonzero result skips the purchase entirely and ends in the error message.
                chkchk = insrtprtyrec()
                If chkchk = 0 Then
                    ' The party key is looked up by name after insrtprtyrec, so a party inserted a
                    ' moment ago is found as well.
                    pvid = db.SelectData("Select PurchasePartyID from PurchasePartyMaster PurchasePartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
                    Try
                        If db.SelectData("Select count(PurchaseID) from PurchaseTableMain") = 0 Then
                            pmid = 1
                        Else
                            pmid = db.SelectData("Select max(PurchaseID) as mid from PurchaseTableMain")
                            pmid = pmid + 1
                        End If
                        getorderno()
                        ' The header stores the entering user id and today's date as a short date
                        ' string alongside the form's dates and total.
                        chkchk = db.insrtpurchmain(pmid, txtcashmemno.Text, dtsaledate.Text, pvid, txtinvnumb.Text, dtinvdate.Text, dtsystemdate.Text, txtpurchtotalvalue.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                        If chkchk = 0 Then
                            If db.SelectData("Select count(PaymentID) from PaymentTable") = 0 Then
                                paymentid = 1
                            Else
                                paymentid = db.SelectData("Select max(PaymentID) as mid from PaymentTable")
                                paymentid = paymentid + 1
                            End If
                            ' The purchase total is passed twice, with 0 in the two positions
                            ' between them, so the payment row starts from the full invoice value.
                            chkchk = db.insrtPaymentTable(paymentid, pmid, txtinvnumb.Text, dtinvdate.Text, dtsystemdate.Text, txtofficeid.Text, pvid, txtpurchtotalvalue.Text, 0, 0, txtpurchtotalvalue.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
                            If chkchk = 0 Then
                                For cnt = 0 To DataGridView.Rows.Count - 1
                                    'SAVES ALL THE DATA EXCEPT THE DELETED LINES
                                    If DataGridView.Rows(cnt).Cells(0).Style.BackColor <> Color.Red Then
                                        If db.SelectData("Select count(PurchaseDetailid) from PurchaseTableDetail") = 0 Then
                                            prid = 1
                                        Else
                                            prid = db.SelectData("Select max(PurchaseDetailid) as mid from PurchaseTableDetail")
                                            prid = prid + 1
                                        End If
                                        ' Cells 20, 14, 15, 16, 17 and 18 are the same values
                                        ' passed to insrtstock as office, godown, group, product
                                        ' company, product and item, and cell 3 is the quantity in
                                        ' both calls.
                                        chkchk = db.insrtpurchdetail(prid, pmid, cnt + 1, DataGridView.Rows(cnt).Cells(20).Value, DataGridView.Rows(cnt).Cells(14).Value, DataGridView.Rows(cnt).Cells(15).Value, DataGridView.Rows(cnt).Cells(16).Value, DataGridView.Rows(cnt).Cells(17).Value, DataGridView.Rows(cnt).Cells(18).Value, DataGridView.Rows(cnt).Cells(3).Value, DataGridView.Rows(cnt).Cells(4).Value, DataGridView.Rows(cnt).Cells(5).Value, DataGridView.Rows(cnt).Cells(23).Value, DataGridView.Rows(cnt).Cells(6).Value, DataGridView.Rows(cnt).Cells(7).Value, DataGridView.Rows(cnt).Cells(8).Value, DataGridView.Rows(cnt).Cells(9).Value, DataGridView.Rows(cnt).Cells(11).Value, DataGridView.Rows(cnt).Cells(12).Value, DataGridView.Rows(cnt).Cells(13).Value)
                                        ' A failed detail insert calls deletetrans with the
                                        ' purchase key and stops the loop; chkchk stays -1, so the
                                        ' general error message follows this one.
                                        If chkchk = -1 Then
                                            deletetrans(pmid)
                                            MsgBox("Error in Purchase Save")
                                            Exit For
                                        Else
                                            'Save to stock Menu
                                            chkchk = insrtstock(DataGridView.Rows(cnt).Cells(20).Value, DataGridView.Rows(cnt).Cells(14).Value, DataGridView.Rows(cnt).Cells(15).Value, DataGridView.Rows(cnt).Cells(16).Value, DataGridView.Rows(cnt).Cells(17).Value, DataGridView.Rows(cnt).Cells(18).Value, dtsystemdate.Text, DataGridView.Rows(cnt).Cells(3).Value)
                                            ' Stock is posted with the system date rather than the
                                            ' invoice date; a -1 here rolls back through
                                            ' deletetrans exactly as a failed detail row does.
                                            If chkchk = -1 Then
                                                deletetrans(pmid)
                                                MsgBox("Error in Purchase Save")
                                                Exit For
                                            End If
                                        End If
                                    End If
                                Next
                            Else
                                'Deletes the Purchase Entry
                                db.SelectData("Delete from PurchaseTableMain where PurchaseID=" & pmid)
                            End If
                        Else
                            ' A failed header insert deletes by pmid and skips the payment and
                            ' detail steps.
                            db.SelectData("Delete from PurchaseTableMain where PurchaseID=" & pmid)
                        End If
                    Catch f As Exception
                        ' On an exception only the detail and header rows for pmid are deleted
                        ' here, and the result is forced to -1.
                        chkchk = -1
                        db.SelectData("Delete from PurchaseTableDetail where PurchaseID=" & pmid)
                        db.SelectData("Delete from PurchaseTableMain where PurchaseID=" & pmid)
                    End Try
                End If
                ' chkchk holds the status of the last step reached; a loop that ends normally
                ' leaves the result of the last saved row's stock insert.
                If chkchk = 0 Then

                    ' Bill counter 2 advances only after a successful save and is stored with the
                    ' sale date; a stored 57 becomes 58.
                    cnt2 = db.getBillnumber(2)
                    cnt2 = cnt2 + 1
                    db.updtbillnumber(cnt2, dtsaledate.Text, 2)
                    MsgBox("Purchase Entry Saved Successfully")

                Else
                    MsgBox("Error in saving Purchase Entry")
                End If
            Else
                ' With permission refused, the form's close handler runs, and the cancel handler
                ' below still runs after it.
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)
            End If
            ' The form is reset after success, failure and refused permission alike, but not when
            ' fullverify fails.
            btncancel_Click(Nothing, e)
        End If
    End Sub

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        ' Menu shortcuts reuse the button handlers, passing Nothing as the sender.
        btnclose_Click(Nothing, e)
    End Sub

    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub

    'Insert Into Purchase Party Table
    Private Function insrtprtyrec() As Integer
        ' Returns the status of the update or insert call; an existing party name is updated using
        ' the combo's selected value as its key, while a new name gets a maximum-plus-one key and
        ' the office id.
        Dim opid As Integer = 0
        Dim pprid As Integer = 0
        ' Quotes are doubled for the SQL literal, so a name such as Sam's Traders is matched as
        ' 'Sam''s Traders'.
        If db.SelectData("Select count(*) from PurchasePartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'") > 0 Then
            opid = db.updtpurparty(cmbpartyid.SelectedValue, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtmobileno.Text, txtvatno.Text, txtgstno.Text)
        Else
            If db.SelectData("Select count(*) from PurchasePartyMaster") = 0 Then
                pprid = 1
            Else
                pprid = db.SelectData("Select max(PurchasePartyID) as mid from PurchasePartyMaster")
                pprid = pprid + 1
            End If
            opid = db.insrtpurparty(pprid, txtofficeid.Text, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtmobileno.Text, txtvatno.Text, txtgstno.Text)
        End If
        Return opid
    End Function

    ''' <summary>
    ''' Runs on KeyDown despite its name; on Enter or Tab with a known party name it fills the
    ''' contact fields, and an unknown or empty name leaves the fields and focus unchanged.
    ''' </summary>
    Private Sub cmbpartyid_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbpartyid.KeyDown
        Dim ydt As DataTable
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbpartyid.Text <> "" And db.SelectData("Select count(PurchasePartyID) from PurchasePartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'") > 0 Then
                    ydt = cmn.load_datatable("Select * from PurchasePartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
                    cmbpartyid.SelectedValue = ydt.Rows(0).Item("PurchasePartyID")
                    txtpartyaddress.Text = ydt.Rows(0).Item("PartyAddress").ToString
                    txtcontactno.Text = ydt.Rows(0).Item("PartyContactNo").ToString
                    txtmobileno.Text = ydt.Rows(0).Item("PartyMobileNo").ToString
                    txtvatno.Text = ydt.Rows(0).Item("PartyVatNo").ToString
                    txtgstno.Text = ydt.Rows(0).Item("PartyGSTNo").ToString
                    ' Focus goes to the address when the stored address is empty, otherwise
                    ' straight to the invoice number.
                    If txtpartyaddress.Text = "" Then
                        txtpartyaddress.Focus()
                    Else
                        txtinvnumb.Focus()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' These handlers chain focus: contact, mobile, VAT, GST, invoice number, invoice date, godown,
    ''' product, MRP, quantity and then unit price.
    ''' </summary>
    Private Sub txtcontactno_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcontactno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtmobileno.Focus()
        End Select
    End Sub

    Private Sub txtmobileno_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmobileno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtvatno.Focus()
        End Select
    End Sub

    Private Sub txtvatno_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtvatno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtgstno.Focus()
        End Select
    End Sub

    Private Sub txtgstno_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtgstno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtinvnumb.Focus()
        End Select
    End Sub

    Private Sub txtinvnumb_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtinvnumb.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                dtinvdate.Focus()
        End Select
    End Sub

    Private Sub dtinvdate_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtinvdate.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                cmbgodownid.Focus()
        End Select
    End Sub

    Private Sub cmbgodownid_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbgodownid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                ' The godown id is copied only when some text is present; focus moves to the
                ' product either way.
                If cmbgodownid.Text <> "" Then
                    txtgodownid.Text = cmbgodownid.SelectedValue
                End If
                cmbprodname.Focus()
        End Select
    End Sub

    Private Sub cmbprodname_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbprodname.KeyDown
        Dim sql As String
        Dim ydt As DataTable
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbprodname.Text <> "" Then
                    ' A product is accepted only when its active row's combined text, product,
                    ' item, product company and group joined by " - ", equals the typed text.
                    sql = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) ='" & Replace(cmbprodname.Text, "'", "''") & "' and YNActive=-1"
                    If db.SelectData(sql) = 0 Then
                        MsgBox("Product has to be taken from List")
                    Else
                        sql = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                        sql = sql & " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
                        sql = sql & " From ProductMaster"
                        ' Once the text is accepted, the details are loaded by the combo's
                        ' selected value, not by the typed text.
                        sql = sql & " WHERE MainProductID=" & cmbprodname.SelectedValue
                        sql = sql & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                        ydt = cmn.load_datatable(sql)
                        txtprodmainid.Text = ydt.Rows(0).Item("MainProductID").ToString
                        txtgodownid.Text = cmbgodownid.SelectedValue
                        txtgroupid.Text = ydt.Rows(0).Item("GroupID").ToString
                        txtcompid.Text = ydt.Rows(0).Item("ProductCompanyID").ToString
                        txtproductid.Text = ydt.Rows(0).Item("ProductID").ToString
                        txtproditmid.Text = ydt.Rows(0).Item("ProductItemID").ToString
                        txthsncode.Text = ydt.Rows(0).Item("HSNCode").ToString
                        txtgstpercfull.Text = ydt.Rows(0).Item("GSTPerc").ToString
                        ' When the HSN code or GST rate is missing, the SGST and CGST fields keep
                        ' their previous values; otherwise the rate is split evenly, so 18 gives 9
                        ' and 9.
                        If txthsncode.Text = "" Or txtgstpercfull.Text = "" Then
                            MsgBox("HSN Code/ GST Perc Not Found")
                        Else
                            txtsgstperc.Text = Val(txtgstpercfull.Text) / 2
                            txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
                        End If
                        ' Focus moves to MRP whether or not the tax details were found.
                        txtmrp.Focus()
                    End If
                End If
        End Select
    End Sub

    Private Sub txtmrp_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmrp.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtqty.Focus()
        End Select
    End Sub

    Private Sub txtqty_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtqty.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtunitprice.Focus()
        End Select
    End Sub
End Class
