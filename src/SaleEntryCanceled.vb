''' <summary>
''' Cancels a saved cash-memo sale. The user picks a memo number and btnshow loads its header, the
''' party's details and its line items into the grid. On submit, btnsubmit writes a CancelledRecords
''' row and adds each line's quantity back into stock through insrtstock. If every line succeeds, it
''' deletes the sale's receipts and sale rows. Opening the form needs permission 3 or 4 on module
''' 12, while submitting needs permission 3. Submit re-runs btnshow so the grid is rebuilt from the
''' database, because grid cells 3 and 9–13 supply the quantity and IDs that insrtstock uses.
''' Closing hands the user and office IDs back to MainFrm.
''' </summary>
Public Class SaleEntryCanceled
    Inherits System.Windows.Forms.Form
    Private cmn As New clsComn
    Private db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim dblclick As Integer = 0
    Dim Moduleid As Integer = 0
    Dim vatamt As Double = 0
    Dim newparty As Integer = 0
    Dim PageNumber As Integer
    Dim RecordIndex As Integer
    Dim fpage As String = "O"
    Dim isprinted As Integer = 0
    Dim billmnid As Double
    Dim hasmorerecords As Integer = 0
    Dim totalamt As Double = 0
    Dim recpointer As Integer = 0
    Dim recfinished As Integer = 0
    Dim norecords As Integer = 0
    Dim totalrecords As Integer = 0
    Dim taxlabel As Integer = 0

    Private _PassedCompText As String
    Private _passedText As String
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' ORs in the Win32 CS_NOCLOSE class style (&H200), which disables the window's close
            ' box, so the user leaves through btnclose, and btnclose reopens MainFrm.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The setter copies the value into txtUsrId, which Load reads for the permission check, so it
    ''' must be set before the form loads. Submit also stores it on the cancellation row.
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
    ''' <summary>
    ''' Mirrored into txtofficeid, whose text is joined unquoted into SQL as CompanyID, so it has to
    ''' be numeric.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value

            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private Sub SaleEntryCanceled_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmn.ComboPick(Me)
        chk = 1
        Text = db.getheader
        Moduleid = 12
        ' Or evaluates both permission calls. Holding either permission 3 or permission 4 on
        ' module 12 is enough to open the form.
        If db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            chk = 1
            Text = db.getheader
            Moduleid = 12
            loadcombo()
            clearall()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' A refused user is sent straight back to MainFrm through the close handler.
            btnclose_Click(Nothing, e)
        End If
    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        clearall()
        loadcombo()

    End Sub
    ''' <summary>
    ''' Resets the form after a cancellation or an abort: it clears both group boxes and the grid,
    ''' sets the money boxes to "0.00" text and rebinds both combo boxes. btncancel calls loadcombo
    ''' again after this, so the combos are loaded twice on that path.
    ''' </summary>
    Private Sub clearall()
        newparty = 0
        cmn.Blank(GroupBox1)
        cmn.Blank(GroupBox5)
        DataGridView.Rows.Clear()
        txtsaletotalvalue.Text = Format(Val(0), "0.00")
        txtdiscountamt.Text = Format(Val(0), "0.00")
        txtpayableamt.Text = Format(Val(0), "0.00")

        txtamountpaid.Text = Format(Val(0), "0.00")
        txtbalanceamt.Text = Format(Val(0), "0.00")

        txtcreditdays.ReadOnly = False

        loadcombo()

        txtcancelremarks.Text = ""


    End Sub
    ''' <summary>
    ''' Closes this form and hands the current user and office IDs back to MainFrm, then shows
    ''' MainFrm.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Binds both pickers from the database. The party list is not filtered by company, but the
    ''' LostFocus lookup filters by Companyid. Blanking the party text leaves no party shown as
    ''' selected after binding.
    ''' </summary>
    Private Sub loadcombo()
        Dim dataTable As DataTable
        Dim sqltext As String
        sqltext = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        dataTable = cmn.load_datatable(sqltext)
        cmbpartyid.DataSource = dataTable
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        cmbpartyid.Text = ""

        sqltext = " SELECT SaleID, CashMemoNumb fROM SaleTableMain order by CashMemoNumb"
        ' Blanked first: rebound to an empty list, the box keeps a cancelled sale's number under Mono.
        cmbsaleid.Text = ""
        cmbsaleid.DataSource = cmn.load_datatable(sqltext)
        cmbsaleid.DisplayMember = "CashMemoNumb"
        cmbsaleid.ValueMember = "SaleID"


    End Sub

    ''' <summary>
    ''' Despite its name, this handles LostFocus. It looks up the typed party name within the
    ''' office's company, doubling any single quotes so the name stays one SQL literal. When at
    ''' least one row matches, it takes the first row, sets SelectedValue and fills the address,
    ''' contact, state and GST boxes. Otherwise it leaves the boxes as they are.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
            Dim SDataTable As DataTable
            SDataTable = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text)
            cmbpartyid.SelectedValue = SDataTable.Rows(0)("SellerPartyID")
            txtpartyaddress.Text = SDataTable.Rows(0)("PartyAddress").ToString
            txtcontactno.Text = SDataTable.Rows(0)("PartyContactNo").ToString
            cmbstate.Text = SDataTable.Rows(0)("PartyState").ToString
            txtstatecode.Text = SDataTable.Rows(0)("StateCode").ToString
            txtgstno.Text = SDataTable.Rows(0)("PartyGSTNo").ToString

        End If

    End Sub

    ''' <summary>
    ''' Loads one sale for review. Submit also calls it to refresh the grid before any stock is
    ''' returned.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnshow.Click

        If cmbsaleid.Text <> "" Then
        Else
            MsgBox("Sale Number Not Selected")
            Exit Sub
        End If

        Dim SQLString As String = ""
        Dim SDataTable As DataTable
        Dim SDataTable1 As DataTable
        Dim Str As String


        SQLString = ""
        ' If a cancellation already exists under this memo number, the handler returns quietly and
        ' leaves whatever the form already shows.
        SQLString = "select count(CancelID) from CancelledRecords where Chall_Sale_No='" & Replace(cmbsaleid.Text, "'", "''") & "'"
        If db.SelectData(SQLString) = 0 Then
        Else
            Exit Sub
        End If

        ' Access's Format turns the date into dd/MM/yyyy text, so it can go straight into
        ' dtsaledate.Text and later into the cancellation record.
        SQLString = "SELECT SaleTableMain.SaleID, CashMemoNumb, Format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, CompanyID, SellerPartyID, TotalSaleAmount, DiscountAmount, "
        SQLString = SQLString & " GrandtotalAmount, PaidAmount, BalanceAmount"
        SQLString = SQLString & " FROM SaleTableMain "
        ' The sale is fetched by SaleID, which is the combo's ValueMember, not by the memo text
        ' shown in the box.
        SQLString = SQLString & " where SaleTableMain.SaleID=" & cmbsaleid.SelectedValue

        SDataTable = cmn.load_datatable(SQLString)
        If SDataTable.Rows.Count > 0 Then
            dtsaledate.Text = SDataTable.Rows(0)("CashMemoDate1").ToString
            cmbpartyid.SelectedValue = SDataTable.Rows(0)("SellerPartyID")
            ' Sets the name text and then runs the LostFocus lookup by hand, so the address, state
            ' and GST boxes fill without the user leaving the control.
            cmbpartyid.Text = db.getPartyName(SDataTable.Rows(0)("SellerPartyID").ToString, 1)
            cmbpartyid_SelectedIndexChanged(Nothing, e)
            txtsaletotalvalue.Text = SDataTable.Rows(0)("TotalSaleAmount").ToString
            txtdiscountamt.Text = SDataTable.Rows(0)("DiscountAmount").ToString
            txtpayableamt.Text = SDataTable.Rows(0)("GrandtotalAmount").ToString
            txtamountpaid.Text = SDataTable.Rows(0)("PaidAmount").ToString
            txtbalanceamt.Text = SDataTable.Rows(0)("BalanceAmount").ToString


            SQLString = "SELECT SaleID, SLno, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, TotalSalePrice, SGSTAmt, CGSTAmt,  IGSTAMT"
            SQLString = SQLString & " FROM SaleTableDetail where SaleID=" & SDataTable.Rows(0)("SaleID").ToString & " order by SLNO"
            SDataTable1 = cmn.load_datatable(SQLString)
            Dim k As Integer
            ' Str is a String used as the serial counter. VB converts "0" + 1 to the number 1 and
            ' stores "1" back, so the rows are numbered "1", "2", "3" and so on.
            Str = 0
            DataGridView.Rows.Clear()
            For k = 0 To SDataTable1.Rows.Count - 1

                ' The array has 21 slots, and slots 0–15 are filled in the grid's column order:
                ' serial, godown name, product name, quantity, price, the three GST amounts,
                ' total, then the godown, group, product company, product and item IDs, the main
                ' product ID and the office ID. Submit reads cells 3 and 9–13 by position, so this
                ' order must match.
                Dim str11(20) As String
                Str = Str + 1
                str11(0) = Str
                str11(1) = db.getGodown(SDataTable1.Rows(k)("GodownID").ToString)
                str11(2) = db.getProductName(SDataTable1.Rows(k)("GroupID").ToString, SDataTable1.Rows(k)("ProductCompanyID").ToString, SDataTable1.Rows(k)("ProductID").ToString, SDataTable1.Rows(k)("ProductItemID").ToString)
                str11(3) = SDataTable1.Rows(k)("Quantity").ToString
                str11(4) = SDataTable1.Rows(k)("UnitPrice").ToString
                str11(5) = SDataTable1.Rows(k)("SGSTAmt").ToString
                str11(6) = SDataTable1.Rows(k)("CGSTAmt").ToString
                str11(7) = SDataTable1.Rows(k)("IGSTAmt").ToString
                str11(8) = SDataTable1.Rows(k)("TotalSalePrice").ToString
                str11(9) = SDataTable1.Rows(k)("GodownID").ToString
                str11(10) = SDataTable1.Rows(k)("GroupID").ToString
                str11(11) = SDataTable1.Rows(k)("ProductCompanyID").ToString
                str11(12) = SDataTable1.Rows(k)("ProductID").ToString
                str11(13) = SDataTable1.Rows(k)("ProductItemID").ToString

                Dim Sstr(7) As String
                ' Looks up MainProductID for the four-part product key. The eight pieces are
                ' joined with String.Concat.
                Sstr(0) = "SELECT MainProductID from ProductMaster where GroupID="
                Sstr(1) = SDataTable1.Rows(k)("GroupID").ToString
                Sstr(2) = " and ProductCompanyID="
                Sstr(3) = SDataTable1.Rows(k)("ProductCompanyID").ToString
                Sstr(4) = " and ProductID="
                Sstr(5) = SDataTable1.Rows(k)("ProductID").ToString
                Sstr(6) = " and ProductItemID="
                Sstr(7) = SDataTable1.Rows(k)("ProductItemID").ToString
                SQLString = String.Concat(Sstr)
                str11(14) = db.SelectData(SQLString)

                str11(15) = txtofficeid.Text
                DataGridView.Rows.Add(str11)
            Next
        Else
            ' For an unknown SaleID the form resets and the combos are reloaded.
            MsgBox("Sale Number Not Found")
            btncancel_Click(Nothing, e)
        End If
        txtcancelremarks.Focus()

    End Sub

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' The menu shortcuts go through the same handlers as the buttons.
    ''' </summary>
    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Steps in order: require remarks, check permission 3, reload the sale, total its receipts,
    ''' allocate a cancel ID, write the cancellation record, return each line's stock, then delete
    ''' the receipts and the sale.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        Dim Straccountid As String = ""
        Dim challid As Integer = 0
        Dim Challqty As Double = 0
        Dim custodyno As String = ""

        If txtcancelremarks.Text = "" Then
            MsgBox("Cancelation Remarks is Mandatory", MsgBoxStyle.Information)
            ' Missing remarks clear the whole form, including the selected sale, so the user must
            ' pick it again.
            btncancel_Click(Nothing, e)
            Exit Sub
        End If

        If db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Then
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            btncancel_Click(Nothing, e)
            Exit Sub
        End If
        ' Re-reading the sale rebuilds the grid from the stored lines, so the stock returned
        ' matches the database and not the grid as it stood before.
        btnshow_Click(Nothing, e)
        If cmbsaleid.Text = "" Then Exit Sub

        Dim cancelid As Integer = 0
        Dim insrtdlvryitm As Integer = 0
        Dim totamts As Double = 0
        Dim paidamts As Double = 0
        Dim balamts As Double = 0

        ' When receipts exist, the cancellation stores the first grand total, the sum of payments
        ' and the smallest balance. For example, receipts paying 400 and 300 with balances 600 and
        ' 300 give paidamts 700 and balamts 300. When there are no receipts, all three stay 0.
        If db.SelectData("Select count(ReceiptID) from ReceiptTable where SaleID=" & cmbsaleid.SelectedValue & " and CashMemoNumb ='" & Replace(cmbsaleid.Text, "'", "''") & "' and CompanyID=" & txtofficeid.Text) > 0 Then
            totamts = db.SelectData("Select first(GrandtotalAmount) from ReceiptTable where CashMemoNumb = '" & Replace(cmbsaleid.Text, "'", "''") & "' and SellerPartyid = " & cmbpartyid.SelectedValue)
            paidamts = db.SelectData("Select sum(PaidAmount) as mid from ReceiptTable where CashMemoNumb = '" & Replace(cmbsaleid.Text, "'", "''") & "' and SellerPartyid = " & cmbpartyid.SelectedValue)
            balamts = db.SelectData("Select Min(BalanceAmount) AS MinOfBalanceAmount from ReceiptTable where CashMemoNumb = '" & Replace(cmbsaleid.Text, "'", "''") & "' and SellerPartyid = " & cmbpartyid.SelectedValue)
        End If

        ' The next ID is max+1, or 1 for an empty table. For example, a maximum of 41 gives 42.
        If db.SelectData("Select count(CancelID) from CancelledRecords") = 0 Then
            cancelid = 1
        Else
            cancelid = db.SelectData("Select max(CancelID) as mid from CancelledRecords")
            cancelid = cancelid + 1
        End If

        ' custodyno is still empty here, so the stored sale number is the memo number followed by
        ' one space. Both dates use the machine's short date format.
        insrtdlvryitm = db.insrtcancelRecords(cancelid, 2, "Sale", FormatDateTime(Now, DateFormat.ShortDate), txtofficeid.Text, cmbsaleid.Text + " " + custodyno, dtsaledate.Text, totamts, paidamts, balamts, txtcancelremarks.Text, txtUsrId.Text, FormatDateTime(Now, DateFormat.ShortDate))

        ' An insert result of 0 means success, and only then is stock touched.
        If insrtdlvryitm = 0 Then
            For i As Integer = 0 To DataGridView.Rows.Count - 1 Step 1
                insrtdlvryitm = insrtstock(txtofficeid.Text, DataGridView.Rows(i).Cells(9).Value, DataGridView.Rows(i).Cells(10).Value, DataGridView.Rows(i).Cells(11).Value, DataGridView.Rows(i).Cells(12).Value, DataGridView.Rows(i).Cells(13).Value, FormatDateTime(Now, DateFormat.ShortDate), DataGridView.Rows(i).Cells(3).Value)
                ' The loop stops at the first line that fails. Stock already returned for earlier
                ' lines stays in place, and the sale and receipts are not deleted.
                If insrtdlvryitm <> 0 Then Exit For
            Next
            If insrtdlvryitm = 0 Then
                ' Deletes child rows before their parents: receipt details, then receipts, then
                ' sale details, then the sale header.
                db.SelectData("Delete from ReceiptDetailsTable where CashMemoNumb = '" & Replace(cmbsaleid.Text, "'", "''") & "'")
                db.SelectData("Delete from ReceiptTable where CashMemoNumb = '" & Replace(cmbsaleid.Text, "'", "''") & "'")

                db.SelectData("Delete from SaleTableDetail where SaleID=" & cmbsaleid.SelectedValue)
                db.SelectData("Delete from SaleTableMain where SaleID=" & cmbsaleid.SelectedValue)

                MsgBox("Sale Cancelled Successfully")
            End If
        End If
        ' Resets and rebinds so the deleted memo no longer appears in the picker.
        btncancel_Click(Nothing, e)

    End Sub
    ''' <summary>
    ''' Adds one sale line's quantity back to stock and returns 0 on success or a non-zero value on
    ''' failure. When the product key has no StockMain row, it creates one and logs a transaction
    ''' from an opening quantity of 0. Otherwise it reads the last closing stock, logs a transaction
    ''' and updates StockMain.
    ''' </summary>
    Private Function insrtstock(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Double, ByVal proditmid As Integer, ByVal transdate As String, ByVal quantity As Double)
        Dim trID As Integer = 0
        Dim sql As String
        Dim stid As Double = 0
        Dim stTid As Double = 0
        Dim chkst As Integer = 0
        Try
            ' With StockMain empty, chkst stays 0 and the new row gets StockID 1.
            If db.SelectData("Select count(StockID) from StockMain") = 0 Then
                stid = 1
            Else
                ' Any existing row for the same company, godown and four-part product key sends
                ' the call to the update path.
                If db.SelectData("Select count(StockID) from StockMain where CompanyID=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & compid & " and ProductID =" & prodid & " and ProductItemID =" & proditmid) > 0 Then
                    chkst = -1
                Else
                    stid = db.SelectData("Select max(StockID) as mid from StockMain")
                    stid = stid + 1
                End If
            End If
            If chkst = 0 Then
                trID = db.insrtstockmain(stid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, quantity)
                ' A result of 0 from insrtstockmain means the new StockMain row was written.
                If trID = 0 Then
                    Dim invQty, distQty, Cl_QTy As Double
                    invQty = 0
                    Cl_QTy = 0
                    distQty = 0

                    Dim dataTable As DataTable
                    Dim sqltext As String

                    Dim Transcode As String
                    ' Transaction code 8 sets the direction. Inflow codes add and outflow codes
                    ' subtract, and any other code leaves Cl_QTy at 0. For example, an opening of
                    ' 50 with 5 returned gives 55 under CANCELED and 45 under SALE.
                    Transcode = db.getTransactioncode(8)
                    distQty = Val(quantity)
                    Transcode = db.getTransactioncode(8)
                    Select Case Transcode
                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                            Cl_QTy = invQty + distQty
                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                            Cl_QTy = invQty - distQty
                    End Select
                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                        stTid = 1
                    Else
                        stTid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                        stTid = stTid + 1
                    End If
                    trID = db.insrtstocktransact(stTid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, invQty, distQty, Cl_QTy, Transcode)
                    ' If the transaction insert reports -1, the StockMain row just created is
                    ' deleted again.
                    If trID = -1 Then
                        db.SelectData("Delete from StockMain Where StockID=" & stid)
                    End If
                End If
            Else
                Dim invQty, distQty, Cl_QTy As Double
                invQty = 0
                Cl_QTy = 0

                Dim dataTable As DataTable
                Dim sqltext As String

                Dim Transcode As String
                Transcode = db.getTransactioncode(8)
                distQty = quantity
                ' The opening quantity is read from this product's StockTransaction rows, grouped
                ' by closing stock and ordered by their highest transaction ID.
                sqltext = " SELECT ClosingStock, Max(StockTransactionID) AS MaxOfStockTransactionID FROM StockTransaction"
                sqltext = sqltext & " WHERE StockTransaction.CompanyID =" & officeid
                sqltext = sqltext & " And StockTransaction.GodownId=" & godwnid
                sqltext = sqltext & " And StockTransaction.GroupID =" & grpid
                sqltext = sqltext & " And StockTransaction.ProductCompanyID =" & compid
                sqltext = sqltext & " And StockTransaction.ProductID =" & prodid
                sqltext = sqltext & " And ProductItemID =" & proditmid
                sqltext = sqltext & " GROUP BY StockTransaction.ClosingStock ORDER BY Max(StockTransactionID) "
                invQty = db.SelectData(sqltext)
                Transcode = db.getTransactioncode(8)
                Select Case Transcode
                    Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                        Cl_QTy = invQty + distQty
                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                        Cl_QTy = invQty - distQty
                End Select

                ' The transaction ID is max+1, or 1 when the table is empty, the same as the
                ' cancel ID.
                If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                    stTid = 1
                Else
                    stTid = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                    stTid = stTid + 1
                End If
                trID = db.insrtstocktransact(stTid, officeid, godwnid, grpid, compid, prodid, proditmid, transdate, invQty, distQty, Cl_QTy, Transcode)
                ' When the transaction is logged, StockMain takes the new closing quantity.
                ' Otherwise Updatestockmain_whenerror receives the opening quantity and the result
                ' is forced to -1.
                If trID = 0 Then
                    trID = db.Updatestockmain_whenCorrect(officeid, godwnid, grpid, compid, prodid, proditmid, transdate, Cl_QTy)
                Else
                    db.Updatestockmain_whenerror(officeid, godwnid, grpid, compid, prodid, proditmid, invQty)
                    trID = -1
                End If
            End If
        Catch ex As Exception
            ' After an exception, only a StockMain row created by this call is removed: on the
            ' create path, after its insert succeeded, with a StockID assigned.
            If chkst = 0 AndAlso trID = 0 AndAlso stid > 0 Then
                db.SelectData("Delete from StockMain Where StockID=" & stid)
            End If
            trID = -1
        End Try
        Return trID
    End Function


End Class
