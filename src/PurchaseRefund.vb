''' <summary>
''' Records a purchase return against an earlier purchase bill. The user picks a bill and sees its
''' lines with the quantities already returned, then enters how much of each line goes back. Submit
''' checks each quantity against what is left and writes a header row plus one detail row per
''' returned line, each valued in proportion to the line's cost. It then lowers stock through
''' insrtstock. The memo number joins the financial year, a prefix and the BillFor counter, which
''' advances only after a full save; a failed save deletes the rows it wrote.
''' </summary>
Public Class PurchaseRefund

    Private cmn As New clsComn
    Private db As New clsDB
    ''' <summary>
    ''' Set to 13 in Load, and btnsubmit re-checks the save right against it.
    ''' </summary>
    Private Moduleid As Integer = 0
    Private Const BillFor As Integer = 4        'BillMaster: purchase return
    Private Const TransFor As Integer = 3       'TransactionTypeMaster: PUR-RET

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
    Private _passedText As String
    ''' <summary>
    ''' The setter also copies the user id into txtUsrId, which all permission checks and saved rows
    ''' read, so it must be set before the form loads.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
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
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub PurchaseRefund_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        Me.Text = db.getheader
        Moduleid = 13         'Purchase Return
        ' Right 1 or right 4 opens the form, but btnsubmit accepts only right 1, so right 4 alone
        ' allows viewing bills but not saving a return.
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
        txtinvnumb.Text = ""
        txtremarks.Text = ""
        cmbpurchaseid.DataSource = cmn.load_datatable("SELECT PurchaseID, PurchaseBillNo FROM PurchaseTableMain order by PurchaseBillNo")
        cmbpurchaseid.DisplayMember = "PurchaseBillNo"
        cmbpurchaseid.ValueMember = "PurchaseID"
        ' Blanking the text leaves no bill chosen, and btnshow refuses to run until one is picked.
        cmbpurchaseid.Text = ""
        getorderno()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Hands the user and office ids back so the main form reopens for the same user.
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub getorderno()
        ' Financial years start in April, so a return dated January to March counts under the year
        ' before: a February date in year Y gives "Y-1/". The counter is padded to four digits (7
        ' becomes "0007"), but "0000" only pads, so 12345 stays five digits.
        Dim tmpyr As Integer = Year(Convert.ToDateTime(dtreturndate.Text))
        If Month(Convert.ToDateTime(dtreturndate.Text)) <= 3 Then tmpyr = tmpyr - 1
        txtretmemono.Text = (tmpyr & "/") + db.getprefix(BillFor) + "/" + Format(Val(db.getBillnumber(BillFor)), "0000")
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        DataGridView.Rows.Clear()
        ' The text test catches a cleared combo, and the SelectedValue test catches typed text
        ' that matches no bill.
        If cmbpurchaseid.Text = "" Or cmbpurchaseid.SelectedValue Is Nothing Then
            MsgBox("Purchase Number Not Selected", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        Dim dt As DataTable = cmn.load_datatable("SELECT PurchasePartyID, InvoiceNumber FROM PurchaseTableMain where PurchaseID=?", New List(Of Object) From {cmbpurchaseid.SelectedValue})
        If dt.Rows.Count = 0 Then Exit Sub
        txtpartyname.Text = db.getPartyName(dt.Rows(0)("PurchasePartyID").ToString, 2)
        txtinvnumb.Text = dt.Rows(0)("InvoiceNumber").ToString
        dt = cmn.load_datatable("SELECT SlNo, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, TotalCostPrice FROM PurchaseTableDetail where PurchaseID=? order by SlNo", New List(Of Object) From {cmbpurchaseid.SelectedValue})
        For k As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(k)
            ' Adds up the quantities from all earlier returns of this bill for the same SlNo; with
            ' none the sum is empty, and Val turns it into 0.
            Dim returned As String = db.SelectDataParams("SELECT Sum(PurchaseReturnTableDetail.Quantity) FROM PurchaseReturnTableDetail INNER JOIN PurchaseReturnTableMain ON PurchaseReturnTableDetail.PurchaseReturnID = PurchaseReturnTableMain.PurchaseReturnID where PurchaseID=? and SlNo=?", cmbpurchaseid.SelectedValue, r("SlNo"))
            ' Cell layout read by btnsubmit: 0 SlNo, 3 purchased, 4 already returned, 5 quantity
            ' to return (left blank), 6 unit price, 7 line cost, 8 to 12 the item's ids, 13 the
            ' line's office id.
            DataGridView.Rows.Add(r("SlNo").ToString, db.getGodown(r("GodownID").ToString), db.getProductName(r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString),
                                  r("Quantity").ToString, Val(returned), "", r("UnitPrice").ToString, r("TotalCostPrice").ToString,
                                  r("GodownID").ToString, r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString, r("CompanyID").ToString)
        Next
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        Dim total As Double = 0
        Dim qty As Double
        For Each row As DataGridViewRow In DataGridView.Rows
            ' Val reads a blank cell as 0, so untouched lines pass the check and are skipped.
            qty = Val(row.Cells(5).Value)
            ' The allowed range is 0 up to purchased less already returned. With 10 bought and 4
            ' returned, 6 passes, while 7 stops the whole submit before anything is written.
            If qty < 0 Or qty > Val(row.Cells(3).Value) - Val(row.Cells(4).Value) Then
                MsgBox("Return Quantity of Sl No " & row.Cells(0).Value & " is more than Purchased less Returned", MsgBoxStyle.Information, "Trader")
                Exit Sub
            End If
            ' The value shares the line's cost per unit: returning 3 of 10 units on a 500.00 line
            ' adds 150.00.
            If qty > 0 Then total = total + Val(row.Cells(7).Value) * qty / Val(row.Cells(3).Value)
        Next
        If total = 0 Then
            MsgBox("No Return Quantity entered", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        Dim retid As Double = 0
        Dim detid As Double = 0
        Dim ret As Integer = 0
        Dim dt As DataTable = cmn.load_datatable("SELECT PurchaseBillNo, Format(PurchaseBillDate,""dd/MM/yyyy"") as BillDate, PurchasePartyID, InvoiceNumber, Format(InvoiceDate,""dd/MM/yyyy"") as InvDate FROM PurchaseTableMain where PurchaseID=?", New List(Of Object) From {cmbpurchaseid.SelectedValue})
        ' New ids are the current maximum plus 1, or 1 when the table is empty.
        If db.SelectData("Select count(PurchaseReturnID) from PurchaseReturnTableMain") = 0 Then
            retid = 1
        Else
            retid = db.SelectData("Select max(PurchaseReturnID) as mid from PurchaseReturnTableMain") + 1
        End If
        ' Rebuilt so the saved memo number uses the counter and return date as they stand at save
        ' time, not as they stood when the form was reset.
        getorderno()
        ' Party and bill details come from PurchaseTableMain, and the total is rounded to 2
        ' places; a result of 0 means success and is what lets the detail rows be written.
        ret = db.insrtpurchRetmain(retid, txtofficeid.Text, txtretmemono.Text, dtreturndate.Text, dt.Rows(0)("PurchasePartyID"), cmbpurchaseid.SelectedValue, dt.Rows(0)("PurchaseBillNo").ToString, dt.Rows(0)("BillDate").ToString,
                                   dt.Rows(0)("InvoiceNumber").ToString, dt.Rows(0)("InvDate").ToString, dtreturndate.Text, Math.Round(total, 2), txtremarks.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))
        If ret = 0 Then
            For Each row As DataGridViewRow In DataGridView.Rows
                qty = Val(row.Cells(5).Value)
                If qty > 0 Then
                    If db.SelectData("Select count(PurchaseReturnDetailid) from PurchaseReturnTableDetail") = 0 Then
                        detid = 1
                    Else
                        detid = db.SelectData("Select max(PurchaseReturnDetailid) as mid from PurchaseReturnTableDetail") + 1
                    End If
                    ret = db.insrtpurchRetdetail(detid, retid, row.Cells(0).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, qty, row.Cells(6).Value, Math.Round(Val(row.Cells(7).Value) * qty / Val(row.Cells(3).Value), 2))
                    ' Stock changes only after the line's detail row was written, using the line's
                    ' own office and godown from cells 13 and 8.
                    If ret = 0 Then ret = insrtstock(row.Cells(13).Value, row.Cells(8).Value, row.Cells(9).Value, row.Cells(10).Value, row.Cells(11).Value, row.Cells(12).Value, dtreturndate.Text, qty)
                    If ret <> 0 Then Exit For
                End If
            Next
        End If
        If ret = 0 Then
            ' The counter moves on only after a full save, so a failed attempt leaves the number
            ' free for the next try.
            db.updtbillnumber(db.getBillnumber(BillFor) + 1, dtreturndate.Text, BillFor)
            MsgBox("Purchase Return Saved Successfully", MsgBoxStyle.Information, "Trader")
        Else
            db.SelectDataParams("Delete from PurchaseReturnTableDetail where PurchaseReturnID=?", retid)
            db.SelectDataParams("Delete from PurchaseReturnTableMain where PurchaseReturnID=?", retid)
            MsgBox("Error in saving Purchase Return", MsgBoxStyle.Information, "Trader")
        End If
        ' Resetting clears the grid and shows the next memo number, so a second submit finds
        ' nothing to save.
        btncancel_Click(Nothing, e)
    End Sub

    'Stock goes out of the godown of the purchase line: a transaction from the last closing stock, then StockMain
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double) As Integer
        Dim ret As Integer
        Dim stTid, opstk, clstk As Double
        Try
            ' The item is keyed by office, godown, group, product company, product and item. Val
            ' gives 0 when no earlier transaction exists, so the first movement starts from 0.
            opstk = Val(db.SelectDataParams("SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction where CompanyID=? and GodownID=? and GroupID=? and ProductCompanyID=? and ProductID=? and ProductItemID=? GROUP BY ClosingStock ORDER BY Max(StockTransactionID)", officeid, godwnid, grpid, compid, prodid, proditmid))
            ' For example, 20 on hand with 3 returned gives a closing stock of 17.
            clstk = opstk - quantity
            If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                stTid = 1
            Else
                stTid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction") + 1
            End If
            ret = db.insrtstocktransact(stTid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, opstk, quantity, clstk, db.getTransactioncode(TransFor))
            If ret = 0 Then ret = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, clstk)
        Catch ex As Exception
            ' Any exception becomes -1, which makes btnsubmit stop and delete its header and
            ' detail rows.
            ret = -1
        End Try
        Return ret
    End Function

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub
    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub
End Class
