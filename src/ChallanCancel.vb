''' <summary>
''' Cancels a delivery challan that has not yet become a sale. A challan chosen from the combo is
''' loaded into the grid by btnshow_Click. On submit, btnsubmit_Click writes a CancelledRecords row
''' and posts each grid line's quantity to stock through insrtstock. If every line posts, it deletes
''' the challan's rows. The caller must set PassedText and PassedcompText before the form loads,
''' because Load checks permissions against txtUsrId, and btnclose_Click hands both values back to
''' MainFrm.
''' </summary>
Public Class ChallanCancel
    Dim cmn As clsComn = New clsComn
    Dim db As clsDB = New clsDB
    Dim chk As Integer
    Dim cmb As ComboBox = New ComboBox
    ''' <summary>
    ''' Set to 23 in Load; btnsubmit_Click reuses it, so its permission check depends on Load having
    ''' run first.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim _PassedCompText As String
    Dim _passedText As String
    Dim dblclick As Integer = 0

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_NOCLOSE As Int32 = &H200    ' this number can be found..
            ' ..in the MSDN article about the class style constants
            Dim cp As CreateParams = MyBase.CreateParams
            ' The OR keeps the other class styles and only disables the window's close box, so the
            ' form is left through btnclose or its menu item, which both reopen MainFrm.
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            ' Mirroring the value into txtUsrId matters because Load, btnsubmit_Click and
            ' btnclose_Click all read the user id from the text box, not from the field.
            txtUsrId.Text = _passedText
        End Set
    End Property
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            ' txtofficeid is later placed unquoted into SQL and converted to Integer for
            ' insrtstock, so it must hold a numeric office id.
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub ChallanCancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        Me.Text = db.getheader()
        Moduleid = 23
        ' Holding any one of the four permission kinds for the module (GetPermission returning -1)
        ' opens the form; otherwise it is closed and MainFrm is shown again.
        If (db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1) Or (db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1) Or (db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1) Or (db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1) Then
            Call loadcombo()
            Call clearall()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If

    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Call clearall()
        Call loadcombo()
    End Sub
    ''' <summary>
    ''' Rebinding the combos here means a challan deleted by a cancellation no longer appears in the
    ''' list.
    ''' </summary>
    Private Sub clearall()
        cmn.Blank(GroupBox1)
        DataGridView.Rows.Clear()
        Call loadcombo()
        txtcancelremarks.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub

    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        ' The submit handler ignores its sender, so passing Nothing behaves like a button click.
        btnsubmit_Click(Nothing, e)
    End Sub
    Private Sub loadcombo()
        Dim dt As DataTable
        Dim sql As String
        ' Lists every party, sorted by name; blanking Text afterwards stops the first party from
        ' appearing selected.
        sql = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        dt = cmn.load_datatable(sql)
        cmbpartyid.DataSource = dt
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        cmbpartyid.Text = ""


        ' Only challans with YNSaleCreated=0 are offered, so a challan already turned into a sale
        ' cannot be cancelled here.
        sql = " SELECT ChallanID, ChallanMemoNumb fROM ChallanTableMain where YNSaleCreated=0 order by ChallanMemoNumb"
        ' Blanked first: rebound to an empty list, the box keeps a cancelled challan's number under Mono.
        cmbsaleid.Text = ""
        cmbsaleid.DataSource = cmn.load_datatable(sql)
        cmbsaleid.DisplayMember = "ChallanMemoNumb"
        cmbsaleid.ValueMember = "ChallanID"

    End Sub
    ''' <summary>
    ''' Runs on LostFocus and is also called directly from btnshow_Click to fill the party's
    ''' address, contact, state and GST fields.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        ' The count check guarantees that Rows(0) below exists; doubling single quotes keeps a
        ' name such as Star's Mart valid inside the SQL literal as Star''s Mart.
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
            Dim dt As DataTable = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and Companyid=" & txtofficeid.Text)
            cmbpartyid.SelectedValue = dt.Rows(0).Item("SellerPartyID")
            txtpartyaddress.Text = dt.Rows(0).Item("PartyAddress").ToString()
            txtcontactno.Text = dt.Rows(0).Item("PartyContactNo").ToString()
            cmbstate.Text = dt.Rows(0).Item("PartyState").ToString()
            txtstatecode.Text = dt.Rows(0).Item("StateCode").ToString()
            txtgstno.Text = dt.Rows(0).Item("PartyGSTNo").ToString()
        End If
    End Sub
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        If cmbsaleid.Text <> "" Then

            Dim dt As DataTable
            Dim sql As String
            Dim i As Integer
            sql = ""
            ' Each detail line comes back with the header's number, date and party repeated, so
            ' the header fields are taken from row 0 only.
            sql = "SELECT ChallanMemoNumb, Format(ChallanMemoDate,""dd/MM/yyyy"") as ChallanMemoDate1, SellerPartyID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, GodownID"
            sql = sql & " FROM ChallanTableMain INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
            sql = sql & " Where ChallanTableMain.ChallanID=" & cmbsaleid.SelectedValue
            dt = cmn.load_datatable(sql)
            If dt.Rows.Count > 0 Then
                DataGridView.Rows.Clear()

                cmbpartyid.SelectedValue = dt.Rows(0).Item("SellerPartyID")
                cmbpartyid.Text = db.getPartyName(dt.Rows(0).Item("SellerPartyID").ToString(), 1)
                cmbpartyid_SelectedIndexChanged(Nothing, e)
                dtsaledate.Text = dt.Rows(0).Item("ChallanMemoDate1").ToString()


                For i = 0 To dt.Rows.Count - 1
                    ' Sixteen cells, with unfilled indices left as Nothing. Quantity goes to cell
                    ' 2, the group, company, product and item ids to cells 3 to 6, and the godown
                    ' to cell 12. btnsubmit_Click reads back exactly these indices.
                    Dim row As String() = New String(15) {}
                    row(0) = "Product"
                    row(1) = db.getProduct(dt.Rows(i).Item("GroupID").ToString(), dt.Rows(i).Item("ProductCompanyID").ToString(), dt.Rows(i).Item("ProductID").ToString()) & " " & db.getItem(dt.Rows(i).Item("GroupID").ToString(), dt.Rows(i).Item("ProductCompanyID").ToString(), dt.Rows(i).Item("ProductID").ToString(), dt.Rows(i).Item("ProductItemID").ToString())
                    row(2) = dt.Rows(i).Item("Quantity").ToString()
                    row(3) = dt.Rows(i).Item("GroupID").ToString()
                    row(4) = dt.Rows(i).Item("ProductCompanyID").ToString()
                    row(5) = dt.Rows(i).Item("ProductID").ToString()
                    row(6) = dt.Rows(i).Item("ProductItemID").ToString()
                    row(8) = txtofficeid.Text
                    row(12) = dt.Rows(i).Item("GodownID").ToString()
                    DataGridView.Rows.Add(row)
                Next
            End If
        Else
            MsgBox("Select Order from List")
            DataGridView.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Returns 0 on success and -1 on failure. A product with no StockMain row for these six keys
    ''' gets a new row plus a first transaction with opening stock 0. An existing product gets a
    ''' transaction chained from its earlier closing stock, and its StockMain row is then updated.
    ''' </summary>
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal cmpid As Integer, ByVal prdid As Double, ByVal prditmid As Integer, ByVal transdate As String, ByVal quantity As Double) ' stock
        Dim stockmainid, stocktranactionid As Double
        Dim insrt3 As Integer = 0
        stockmainid = 0
        stocktranactionid = 0
        Dim flag As Integer = 0

        Try
            ' On an empty StockMain no lookup is needed, so the first id is 1 and flag stays 0 to
            ' take the new-row path.
            If db.SelectData("Select count(StockID) from StockMain") = 0 Then
                stockmainid = 1
            Else
                If db.SelectData("Select count(StockID) from StockMain where CompanyID=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & cmpid & " and ProductID =" & prdid & " and ProductItemID =" & prditmid) > 0 Then
                    flag = -1
                Else
                    ' New ids are the current maximum plus one, for example 41 when the largest
                    ' StockID is 40.
                    stockmainid = db.SelectData("Select max(StockID) as mid from StockMain")
                    stockmainid = stockmainid + 1
                End If
            End If
            If flag = 0 Then
                insrt3 = db.insrtstockmain(stockmainid, officeid, godwnid, grpid, cmpid, prdid, prditmid, transdate, quantity)


                If insrt3 = 0 Then
                    Dim closing_stk As Double
                    Dim opening_stk As Double = 0
                    Dim transactioncode As String
                    Dim qrnumb As Double

                    closing_stk = 0
                    qrnumb = 0

                    transactioncode = db.getTransactioncode(8)
                    qrnumb = Val(quantity)
                    transactioncode = db.getTransactioncode(8)

                    ' Codes in the first list add the quantity and those in the second subtract
                    ' it; a code in neither leaves closing stock at 0. For example, a new item
                    ' receiving 5 under an adding code gets opening 0 and closing 5.
                    Select Case transactioncode
                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                            closing_stk = opening_stk + qrnumb
                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                            closing_stk = opening_stk - qrnumb
                    End Select

                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                        stocktranactionid = 1
                    Else
                        stocktranactionid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                        stocktranactionid = stocktranactionid + 1
                    End If
                    insrt3 = db.insrtstocktransact(stocktranactionid, officeid, godwnid, grpid, cmpid, prdid, prditmid, transdate, opening_stk, qrnumb, closing_stk, transactioncode)

                    ' Removing the StockMain row just inserted avoids leaving a stock header with
                    ' no transaction; insrt3 stays -1, so the caller sees the failure.
                    If insrt3 = -1 Then
                        db.SelectData("Delete from StockMain Where StockID=" & stockmainid)
                    End If
                End If
            Else

                Dim openingstock As Double = 0
                Dim closingstock As Double = 0
                Dim transcod As String = db.getTransactioncode(8)
                Dim qutty As Double = quantity

                ' The opening stock comes from the ClosingStock of earlier transactions for the
                ' same six keys, grouped by value and ordered by their latest transaction id.
                Dim strg As String = " SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction"
                strg = strg & " WHERE StockTransaction.CompanyID =" & officeid
                strg = strg & " And StockTransaction.GodownId=" & godwnid
                strg = strg & " And StockTransaction.GroupID =" & grpid
                strg = strg & " And StockTransaction.ProductCompanyID =" & cmpid
                strg = strg & " And StockTransaction.ProductID =" & prdid
                strg = strg & " And ProductItemID =" & prditmid
                strg = strg & " GROUP BY StockTransaction.ClosingStock ORDER BY Max(StockTransactionID) "
                openingstock = db.SelectData(strg)
                transcod = db.getTransactioncode(8)
                Select Case transcod
                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                        closingstock = openingstock + qutty
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        closingstock = openingstock - qutty
                End Select
                If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                    stocktranactionid = 1
                Else
                    stocktranactionid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                    stocktranactionid = stocktranactionid + 1
                End If
                ' e.g. 40 on hand, 5 returned and an adding code gives a closing stock of 45.
                insrt3 = db.insrtstocktransact(stocktranactionid, officeid, godwnid, grpid, cmpid, prdid, prditmid, transdate, openingstock, qutty, closingstock, transcod)
                If insrt3 = 0 Then
                    ' On success StockMain takes the new closing stock, and that update's result
                    ' becomes the return value.
                    insrt3 = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, cmpid, prdid, prditmid, transdate, closingstock)
                Else
                    ' When the transaction insert fails, StockMain is set back to the opening
                    ' stock and -1 is returned.
                    db.Updatestockmain_whenerror(officeid, godwnid, grpid, cmpid, prdid, prditmid, openingstock)
                    insrt3 = -1
                End If

            End If
        Catch ex As Exception
            ' Any exception turns into -1; writes that finished before it are not undone here.
            insrt3 = -1
        End Try
        Return insrt3
    End Function


    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        Dim errormsg As String = ""
        Dim cnt As Integer = 0
        Dim ordqty As Double = 0
        Dim qpn As String = ""
        Dim cnfirmid As Integer = 0
        Dim cnfirmmainid As Integer = 0

        ' Remarks are checked first; for the cancel itself only permission kind 4 is enough.
        If txtcancelremarks.Text = "" Then
            MsgBox("Cancelation Remarks is Mandatory", MsgBoxStyle.Information)
        ElseIf db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btnshow_Click(Nothing, e)
            ' With no challan chosen the handler leaves here, skipping the reset at the end, so
            ' the remarks typed so far stay in place.
            If cmbsaleid.Text = "" Then Exit Sub
            If db.SelectData("Select count(CancelID) from CancelledRecords") = 0 Then
                cnfirmid = 1
            Else
                cnfirmid = db.SelectData("Select max(CancelID) as mid from CancelledRecords")
                cnfirmid = cnfirmid + 1
            End If
            ' qpn is still empty here, so the stored description is the challan number followed by
            ' a space. A return of 0 means the cancel record was inserted.
            cnfirmmainid = db.insrtcancelRecords(cnfirmid, 1, "Challan", FormatDateTime(Now, DateFormat.ShortDate), txtofficeid.Text, cmbsaleid.Text & " " & qpn, dtsaledate.Text, 0, 0, 0, txtcancelremarks.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
            If cnfirmmainid = 0 Then
                ' Reads cells by index, so the grid column order must match the indices filled in
                ' btnshow_Click, which filled the grid above whether or not Show was pressed.
                For j As Integer = 0 To DataGridView.Rows.Count - 1
                    ' Each line's cell values are converted to insrtstock's Integer and Double
                    ' parameters, with today's short date as the transaction date.
                    cnfirmmainid = insrtstock(txtofficeid.Text, DataGridView.Rows(j).Cells(12).Value, DataGridView.Rows(j).Cells(3).Value, DataGridView.Rows(j).Cells(4).Value, DataGridView.Rows(j).Cells(5).Value, DataGridView.Rows(j).Cells(6).Value, FormatDateTime(Now, DateFormat.ShortDate), DataGridView.Rows(j).Cells(2).Value)
                    ' The first line that fails to post stops the loop and leaves cnfirmmainid
                    ' non-zero, so the challan rows are not deleted.
                    If cnfirmmainid <> 0 Then Exit For
                Next
                If cnfirmmainid = 0 Then
                    ' Deleting the detail, main and consignor rows removes the challan entirely,
                    ' so the reload at the end drops it from the combo.
                    db.SelectData("Delete from ChallanTableDetail where ChallanID=" & cmbsaleid.SelectedValue)
                    db.SelectData("Delete from ChallanTableMain where ChallanID=" & cmbsaleid.SelectedValue)
                    db.SelectDataParams("Delete from ChallanTableConsignorDetails where ChallanID=?", cmbsaleid.SelectedValue)
                    MsgBox("Challan Cancelled Successfully")
                End If
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' A user who lacks permission kind 4 is sent back to MainFrm.
            btnclose_Click(Nothing, e)
        End If
        ' Runs unless no challan was chosen, so a deleted challan drops out of the list and the remarks are cleared.
        btncancel_Click(Nothing, e)
    End Sub
End Class
