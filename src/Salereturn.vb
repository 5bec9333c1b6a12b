''' <summary>
''' Records a customer's return against an earlier sale. The user picks a cash memo, and the grid
''' lists each sold line with the quantity already returned; the user then types in return
''' quantities. On submit, every quantity is checked first. The code then writes a
''' SaleReturnTableMain row and, for each non-zero line, a detail row and a stock-in transaction,
''' and only if all of these succeed does it advance the bill counter. Any failure deletes the
''' return's main and detail rows. The grid column positions are shared by btnshow_Click, refund and
''' btnsubmit_Click, so all three must change together.
''' </summary>
Public Class Salereturn

    Private cmn As New clsComn
    Private db As New clsDB
    Private Moduleid As Integer = 0
    Private Const BillFor As Integer = 5        'BillMaster: sale return
    ''' <summary>
    ''' Used in insrtstock to look up the transaction code stored with each returned line's stock
    ''' movement.
    ''' </summary>
    Private Const TransFor As Integer = 5       'TransactionTypeMaster: SALE-RET

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' ORs in the Win32 class style CS_NOCLOSE, which disables the window's close box, so
            ' the user leaves through btnclose and MainFrm is shown again.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
    Private _passedText As String
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' Load reads txtUsrId for the permission check, so this property must be set before
            ' the form is shown.
            txtUsrId.Text = _passedText
        End Set
    End Property

    Private _PassedCompText As String
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            ' The office held here becomes the caller's office again when btnclose hands it back
            ' to MainFrm.
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub Salereturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        Me.Text = db.getheader
        Moduleid = 14         'Sale Return
        ' A result of -1 from GetPermission counts as granted. Either right 1 or right 4 lets the
        ' form open, but only right 1 lets a return be saved.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        txtpartyname.Text = ""
        txtsaletotal.Text = ""
        txttotalrefund.Text = Format(Val(0), "0.00")
        txtreturnremarks.Text = ""
        ' Rebinding the sale list on every reset means sales added since the form opened appear in
        ' it too.
        cmbsaleid.DataSource = cmn.load_datatable("SELECT SaleID, CashMemoNumb FROM SaleTableMain order by CashMemoNumb")
        cmbsaleid.DisplayMember = "CashMemoNumb"
        cmbsaleid.ValueMember = "SaleID"
        cmbsaleid.Text = ""
        getorderno()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' Hands the user id and office back so MainFrm keeps the same login after this form
        ' closes.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub getorderno()
        Dim tmpyr As Integer = Year(Convert.ToDateTime(dtreturndate.Text))
        ' January to March belong to the year that began the previous April, so a February return
        ' in year N is numbered under N-1.
        If Month(Convert.ToDateTime(dtreturndate.Text)) <= 3 Then tmpyr = tmpyr - 1
        ' The memo number is year/prefix/bill number padded to four digits, so bill 7 gives
        ' "0007". Nothing is reserved here; the counter moves only after a successful save.
        txtretmemono.Text = (tmpyr & "/") + db.getprefix(BillFor) + "/" + Format(Val(db.getBillnumber(BillFor)), "0000")
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        DataGridView.Rows.Clear()
        ' SelectedValue is also checked because text typed into the combo may match no sale.
        If cmbsaleid.Text = "" Or cmbsaleid.SelectedValue Is Nothing Then
            MsgBox("Sale Number Not Selected", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        Dim dt As DataTable = cmn.load_datatable("SELECT SellerPartyID, GrandtotalAmount FROM SaleTableMain where SaleID=?", New List(Of Object) From {cmbsaleid.SelectedValue})
        If dt.Rows.Count = 0 Then Exit Sub
        txtpartyname.Text = db.getPartyName(dt.Rows(0)("SellerPartyID").ToString, 1)
        txtsaletotal.Text = dt.Rows(0)("GrandtotalAmount").ToString
        dt = cmn.load_datatable("SELECT SLno, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, TotalSalePrice FROM SaleTableDetail where SaleID=? order by SLno", New List(Of Object) From {cmbsaleid.SelectedValue})
        For k As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(k)
            ' Adds up quantities from every earlier return of this same sale line, so column 4
            ' shows how much is no longer returnable.
            Dim returned As String = db.SelectDataParams("SELECT Sum(SaleReturnTableDetail.Quantity) FROM SaleReturnTableDetail INNER JOIN SaleReturnTableMain ON SaleReturnTableDetail.SaleReturnID = SaleReturnTableMain.SaleReturnID where SaleID=? and SLno=?", cmbsaleid.SelectedValue, r("SLno"))
            ' Columns: 0 line number, 1 godown name, 2 product name, 3 sold quantity, 4 already
            ' returned, 5 return quantity (left blank for the user), 6 unit price, 7 line total,
            ' and 8 to 12 the raw key IDs that submit stores and passes to insrtstock.
            DataGridView.Rows.Add(r("SLno").ToString, db.getGodown(r("GodownID").ToString), db.getProductName(r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString),
                                  r("Quantity").ToString, Val(returned), "", r("UnitPrice").ToString, r("TotalSalePrice").ToString,
                                  r("GodownID").ToString, r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString)
        Next
    End Sub

    'Refund of a line = its total sale price (with tax) for the quantity taken back
    Private Function refund(ByVal row As DataGridViewRow) As Double
        ' Prorates the line total over the quantity sold and rounds to two places. For example, a
        ' total of 1180 for 4 units with 1 returned gives 295.00. A blank column 5 reads as 0, so
        ' rows left alone add nothing.
        Return Math.Round(Val(row.Cells(7).Value) * Val(row.Cells(5).Value) / Val(row.Cells(3).Value), 2)
    End Function

    Private Sub DataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellEndEdit
        Dim total As Double = 0
        For Each row As DataGridViewRow In DataGridView.Rows
            ' The total is rebuilt from every row after any edit, so it never drifts from the
            ' cells.
            total = total + refund(row)
        Next
        txttotalrefund.Text = Format(Val(total), "0.00")
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' Checked again at submit time because only right 1 may save, even though right 4 alone
        ' can open the form.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        Dim total As Double = 0
        Dim qty As Double
        For Each row As DataGridViewRow In DataGridView.Rows
            qty = Val(row.Cells(5).Value)
            ' The allowed range is 0 up to sold less returned; sold 5 with 2 returned allows at
            ' most 3. The first bad row stops the submit before anything is written.
            If qty < 0 Or qty > Val(row.Cells(3).Value) - Val(row.Cells(4).Value) Then
                MsgBox("Return Quantity of Sl No " & row.Cells(0).Value & " is more than Sold less Returned", MsgBoxStyle.Information, "Trader")
                Exit Sub
            End If
            total = total + refund(row)
        Next
        If total = 0 Then
            MsgBox("No Return Quantity entered", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        txttotalrefund.Text = Format(Val(total), "0.00")
        Dim retid As Double = 0
        Dim detid As Double = 0
        Dim ret As Integer = 0
        ' The original sale supplies the office, party and memo details stored on the return, and
        ' the office also keys each stock movement.
        Dim dt As DataTable = cmn.load_datatable("SELECT CashMemoNumb, Format(CashMemoDate,""dd/MM/yyyy"") as MemoDate, CompanyID, SellerPartyID FROM SaleTableMain where SaleID=?", New List(Of Object) From {cmbsaleid.SelectedValue})
        If db.SelectData("Select count(SaleReturnID) from SaleReturnTableMain") = 0 Then
            retid = 1
        Else
            ' A new ID is the current maximum plus one, with 1 for an empty table.
            retid = db.SelectData("Select max(SaleReturnID) as mid from SaleReturnTableMain") + 1
        End If
        ' The memo number is rebuilt here so it matches the current return date and bill counter
        ' at the moment of saving.
        getorderno()
        ret = db.insrtsaleretmain(retid, dt.Rows(0)("CompanyID"), txtretmemono.Text, dtreturndate.Text, cmbsaleid.SelectedValue, dt.Rows(0)("CashMemoNumb").ToString, dt.Rows(0)("MemoDate").ToString,
                                  dtreturndate.Text, dt.Rows(0)("SellerPartyID"), txtreturnremarks.Text, total, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
        If ret = 0 Then
            For Each row As DataGridViewRow In DataGridView.Rows
                qty = Val(row.Cells(5).Value)
                ' Rows with no return quantity get neither a detail row nor a stock movement.
                If qty > 0 Then
                    If db.SelectData("Select count(SaleReturnDetailID) from SaleReturnTableDetail") = 0 Then
                        detid = 1
                    Else
                        detid = db.SelectData("Select max(SaleReturnDetailID) as mid from SaleReturnTableDetail") + 1
                    End If
                    ret = db.insrtsalereturndetail(detid, retid, row.Cells(0).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, qty, row.Cells(6).Value, refund(row))
                    ' Stock is posted only after its detail row is saved.
                    If ret = 0 Then ret = insrtstock(dt.Rows(0)("CompanyID"), row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, dtreturndate.Text, qty)
                    ' The first failure stops the loop, and the nonzero ret sends control to the
                    ' delete branch below.
                    If ret <> 0 Then Exit For
                End If
            Next
        End If
        If ret = 0 Then
            ' The bill counter advances only on success, so a failed attempt leaves the memo
            ' number free for the next one.
            db.updtbillnumber(db.getBillnumber(BillFor) + 1, dtreturndate.Text, BillFor)
            MsgBox("Sale Return Saved Successfully. Refund " & txttotalrefund.Text, MsgBoxStyle.Information, "Trader")
        Else
            ' Details are deleted before the main row, both matched on the ID picked above.
            db.SelectDataParams("Delete from SaleReturnTableDetail where SaleReturnID=?", retid)
            db.SelectDataParams("Delete from SaleReturnTableMain where SaleReturnID=?", retid)
            MsgBox("Error in saving Sale Return", MsgBoxStyle.Information, "Trader")
        End If
        ' Resets the grid, reloads the sale list and shows the next memo number for another
        ' return.
        btncancel_Click(Nothing, e)
    End Sub

    'Stock comes back into the godown of the sale line: a transaction from the last closing stock, then StockMain
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double) As Integer
        Dim ret As Integer
        Dim stTid, opstk, clstk As Double
        Try
            ' The ClosingStock read from earlier transactions of the same office, godown and
            ' product key becomes this movement's opening stock.
            opstk = Val(db.SelectDataParams("SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction where CompanyID=? and GodownID=? and GroupID=? and ProductCompanyID=? and ProductID=? and ProductItemID=? GROUP BY ClosingStock ORDER BY Max(StockTransactionID)", officeid, godwnid, grpid, compid, prodid, proditmid))
            ' A return always adds stock: opening 10 with 3 returned gives a closing stock of 13.
            clstk = opstk + quantity
            If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                stTid = 1
            Else
                stTid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction") + 1
            End If
            ret = db.insrtstocktransact(stTid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, opstk, quantity, clstk, db.getTransactioncode(TransFor))
            ' StockMain is updated to the new closing stock only after the transaction row is
            ' saved.
            If ret = 0 Then ret = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, clstk)
        Catch ex As Exception
            ' Any exception becomes -1, which makes btnsubmit_Click roll back the return rows.
            ret = -1
        End Try
        Return ret
    End Function

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        ' Menu shortcuts run the same handlers as the buttons, so they go through the same
        ' permission checks.
        btnclose_Click(Nothing, e)
    End Sub
    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub
End Class
