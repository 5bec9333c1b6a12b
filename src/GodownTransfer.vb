''' <summary>
''' Moves product stock from one godown to another within a company. The user picks a source and a
''' destination godown, loads the source's StockMain rows into the grid, ticks rows and edits their
''' quantities, then submits. For each ticked row, submit makes sure the destination has a stock
''' record. It then writes a stock transaction and a new stock value for the source godown, does the
''' same for the destination, and files the movement under a transfer memo header and a detail line.
''' The memo number in txtcashmemno comes from getorderno and is shared by every row of one submit.
''' User and office ids arrive through PassedText and PassedcompText before Load and are handed back
''' to MainFrm on close.
''' </summary>
Public Class GodownTransfer
    Private cmn As New clsComn
    Private db As New clsDB
    Private chk As Integer
    Private cmb As New ComboBox
    Private Moduleid As Integer = 0
    ''' <summary>
    ''' Set to -1 by each row whose transfer records are written and reset to 0 when they fail;
    ''' btnsubmit_Click reads it after the loop to decide whether to advance the bill counter.
    ''' </summary>
    Private successall As Integer = 0
    Private _PassedCompText As String
    Private _passedText As String ' Declare _passedText

    ''' <summary>
    ''' ORs one extra window class style bit into the style set the base form would register, so
    ''' every window of this form is created with it.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim myCp As CreateParams = MyBase.CreateParams
            myCp.ClassStyle = myCp.ClassStyle Or &H200
            Return myCp
        End Get
    End Property

    ''' <summary>
    ''' The setter copies the value straight into txtUsrId. Load and the permission checks read that
    ''' textbox through CInt, so this must be set to a numeric id before the form is shown.
    ''' </summary>
    Public Property PassedText() As String ' Use string data type
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the office id into txtofficeid. The stock query and every insert take the company id
    ''' from that textbox, so it must be numeric and set before use.
    ''' </summary>
    Public Property PassedcompText() As String ' Use string data type
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property


    ''' <summary>
    ''' Runs the permission check first. Only a user with at least one of the four rights on module
    ''' 12 gets the godown list, a fresh memo number and a cleared grid. Anyone else is sent back to
    ''' MainFrm.
    ''' </summary>
    Private Sub GodownTransfer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader
        ' Module 12 is the id passed to every GetPermission call on this form. Submitting later
        ' asks again for right 1 on the same module.
        Moduleid = 12
        ' GetPermission returning -1 means the right is held. Any one of rights 1 to 4 is enough
        ' to open the form, but only right 1 allows a submit.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 1) = -1 Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 2) = -1 Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 3) = -1 _
            Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loadcombo()
            getorderno()
            clear()
        Else
            MsgBox("You Do Not Have the Requisite Permission", vbInformation, "Trader")
            ' Closing from inside Load still runs the hand-back to MainFrm, so the user lands on
            ' the main form rather than a blank one.
            Call btnclose_Click(Nothing, e)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Closes this form, then passes the current user and office ids back through MainFrm's
    ''' properties before showing it, so the main form keeps the same session values.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Resets the form for a new transfer. It recomputes the memo number from the current bill
    ''' counter, empties the grid and both godown boxes, and rebinds the from-godown list. The
    ''' to-godown list keeps its old items until a from-godown is chosen again.
    ''' </summary>
    Private Sub clear()
        getorderno()
        DataGridView.Rows.Clear()
        cmbgodownid.Text = ""
        cmbtrnsgodownid.Text = ""
        Call loadcombo()

    End Sub

    ''' <summary>
    ''' Binds the from-godown box to every godown, sorted by name. Text is blanked after binding so
    ''' no godown looks selected until the user picks one.
    ''' </summary>
    Private Sub loadcombo()
        Dim dt As DataTable
        dt = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dt
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"
        cmbgodownid.Text = ""
    End Sub

    ''' <summary>
    ''' Builds the memo number as financial year, prefix and zero-padded bill number. The number
    ''' comes from counter 10, and the counter itself only advances in btnsubmit_Click.
    ''' </summary>
    Private Sub getorderno()
        Dim sbillno As Integer
        Dim tyear As Integer
        sbillno = db.getBillnumber(10)
        ' Months 1 to 3 belong to the financial year that began in the previous calendar year. A
        ' month-2 date in year Y gives Y-1, while a month-4 date gives Y.
        If Month(Convert.ToDateTime(dtsaledate.Text)) <= 3 Then
            tyear = Year(Convert.ToDateTime(dtsaledate.Text))
            tyear = tyear - 1
        Else
            tyear = Year(Convert.ToDateTime(dtsaledate.Text))
        End If

        ' Format with "0000" pads to at least four digits: bill 7 with prefix P in year Y gives
        ' "Y/P/0007", and bill 12345 stays "12345".
        txtcashmemno.Text = CStr(tyear) + "/" + db.getprefix(10) + "/" + Format(Val(sbillno), "0000")

    End Sub

    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        Call clear()
    End Sub

    ''' <summary>
    ''' Runs when the from-godown box loses focus, not on a selection change. It rebuilds the
    ''' to-godown list from every godown except the chosen one, so the same godown cannot be picked
    ''' on both sides.
    ''' </summary>
    Private Sub cmbgodownid_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbgodownid.LostFocus
        Dim theSQLstring As String
        Dim dtstr As DataTable
        If cmbgodownid.Text <> "" Then
            theSQLstring = "Select GodownID, GodownName from GodownMaster where GodownID <> " + CStr(cmbgodownid.SelectedValue)
            dtstr = cmn.load_datatable(theSQLstring)
            cmbtrnsgodownid.DataSource = dtstr
            cmbtrnsgodownid.DisplayMember = "GodownName"
            cmbtrnsgodownid.ValueMember = "Godownid"
            ' Blanking Text after binding leaves the destination unselected, so the user must
            ' choose it explicitly before verify passes.
            cmbtrnsgodownid.Text = ""
            cmbtrnsgodownid.Focus()
        Else
            MsgBox("From Godown Name Not selected", vbInformation, "Trader")
            cmbgodownid.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Runs on key press, not on a text change. Tab or Enter repeats the same refill of the
    ''' to-godown list that losing focus does, and every other key is ignored.
    ''' </summary>
    Private Sub cmbgodownid_TextChanged(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbgodownid.KeyDown
        Dim theSQLstring As String
        Dim dtstr As DataTable
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                If cmbgodownid.Text <> "" Then
                    theSQLstring = "Select GodownID, GodownName from GodownMaster where GodownID <> " + CStr(cmbgodownid.SelectedValue)
                    dtstr = cmn.load_datatable(theSQLstring)
                    cmbtrnsgodownid.DataSource = dtstr
                    cmbtrnsgodownid.DisplayMember = "GodownName"
                    cmbtrnsgodownid.ValueMember = "Godownid"
                    cmbtrnsgodownid.Text = ""
                    cmbtrnsgodownid.Focus()
                Else
                    MsgBox("From Godown Name Not selected", vbInformation, "Trader")
                    cmbgodownid.Focus()
                    Exit Sub
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Returns 0 when both godowns are chosen and differ, and -1 otherwise. With both boxes empty
    ''' the user sees two messages before the result is returned.
    ''' </summary>
    Private Function verify()
        Dim ErrFlg As Integer

        ErrFlg = 0
        If cmbgodownid.Text = "" Then
            MsgBox("The From Godown name not selected")
            ErrFlg = -1
        End If

        If cmbtrnsgodownid.Text = "" Then
            MsgBox("The To Godown Name not selected")
            ErrFlg = -1
        End If

        ' The same-godown comparison runs only when both names are filled in, so an empty box
        ' never produces a misleading "same godown" message.
        If ErrFlg = 0 Then
            If cmbgodownid.SelectedValue = cmbtrnsgodownid.SelectedValue Then
                MsgBox("Transfer cannot be in the same Godown")
                ErrFlg = -1
            End If
        End If

        verify = ErrFlg
    End Function

    ''' <summary>
    ''' Loads every StockMain row for this company and the from-godown into the grid, ordered by
    ''' group, product company, product and item. Ids for both godowns and the product keys are
    ''' stored in the grid so submit can read each row on its own.
    ''' </summary>
    Private Sub btnshow_Click(sender As System.Object, e As System.EventArgs) Handles btnshow.Click
        Dim SQLstring As String
        Dim dt As DataTable
        Dim stksl As String
        If verify() = 0 Then
            SQLstring = ""
            SQLstring = "SELECT CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, StockValue"
            SQLstring = SQLstring + " FROM StockMain"
            SQLstring = SQLstring + " where CompanyID=" + txtofficeid.Text + " and GodownID=" + CStr(cmbgodownid.SelectedValue)
            SQLstring = SQLstring + " ORDER BY GroupID, ProductCompanyID, ProductID, ProductItemID;"
            dt = cmn.load_datatable(SQLstring)


            If dt.Rows.Count > 0 Then

                ' stksl is a String, and VB converts it to a number for each "+ 1" and back to
                ' text. The serial column therefore reads 1, 2, 3 and so on.
                stksl = 0

                DataGridView.Rows.Clear()
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1

                    ' Grid layout: 0 serial, 1 product name, 2 current stock, 3 tick box (left
                    ' empty here), 4 quantity to move, 5 company, 6 from-godown, 7 to-godown, 8 to
                    ' 11 the product keys. Submit reads these positions by index.
                    Dim row(15) As String
                    stksl = stksl + 1
                    row(0) = stksl
                    row(1) = CStr(db.getProductName(dt.Rows(i)("GroupID").ToString, dt.Rows(i)("ProductCompanyID").ToString, dt.Rows(i)("ProductID").ToString, dt.Rows(i)("ProductItemID").ToString))
                    row(2) = dt.Rows(i)("StockValue").ToString
                    ' The transfer quantity starts at the full stock value. The user lowers it in
                    ' the grid, and finalverify rejects any value above column 2.
                    row(4) = dt.Rows(i)("StockValue").ToString
                    row(5) = txtofficeid.Text
                    row(6) = CStr(cmbgodownid.SelectedValue)
                    row(7) = CStr(cmbtrnsgodownid.SelectedValue)
                    row(8) = dt.Rows(i)("GroupID").ToString
                    row(9) = dt.Rows(i)("ProductCompanyID").ToString
                    row(10) = dt.Rows(i)("ProductID").ToString
                    row(11) = dt.Rows(i)("ProductItemID").ToString

                    DataGridView.Rows.Add(row)

                Next
            Else 'rowcount code
                ' With no stock at the source, the message is followed by a full reset through the
                ' cancel handler, which clears both godown choices.
                MsgBox("No records for From Godown available in Stock", , )
                Call btncancel_Click(Nothing, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks every grid row, ticked or not, and shows one message per row whose quantity exceeds
    ''' its stock. It returns -1 if any row fails. Val treats an empty or non-numeric cell as 0, so
    ''' such a row passes.
    ''' </summary>
    Private Function finalverify()
        Dim ErrFlg As Integer
        Dim i As Integer
        ErrFlg = 0
        For i = 0 To DataGridView.Rows.Count - 1
            If Val(DataGridView.Rows(i).Cells(4).Value) > Val(DataGridView.Rows(i).Cells(2).Value) Then
                MsgBox("Transfered Quanity is more than stock value for Sl No.: " + DataGridView.Rows(i).Cells(0).Value)
                ErrFlg = -1
            End If
        Next
        finalverify = ErrFlg
    End Function
    ''' <summary>
    ''' Returns -1 when at least one StockTransaction row exists for this company, godown and
    ''' product key, and 0 when none does. Submit calls it with the destination godown to decide
    ''' whether a stock record must be created there first.
    ''' </summary>
    Private Function checknewprod(ByVal officeid As Integer, ByVal godwnid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, _
                                  ByVal proditmid As Integer) As Integer
        Dim returns As Integer
        Dim theSQLstring As String
        Dim Stkcount As Double
        returns = 0
        theSQLstring = "select count(StockTransactionID) from StockTransaction "
        theSQLstring = theSQLstring & " where CompanyId=" & officeid & " and GodownID=" & godwnid & " and GroupID = " & grpid & " and ProductCompanyID=" & compid & " and ProductID =" & prodid & " and ProductItemID =" & proditmid

        Stkcount = db.SelectData(theSQLstring)
        If Stkcount = 0 Then
            returns = 0
        Else
            returns = -1
        End If

        checknewprod = returns

    End Function

    ''' <summary>
    ''' For each ticked row, submit runs these steps in order: create the destination stock record
    ''' if the product never moved there, post the source movement, post the destination movement,
    ''' then write the transfer memo records. A failure at any step stops the loop, so later rows
    ''' are not processed. Rows already handled are not reversed here.
    ''' </summary>
    Private Sub btnsubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnsubmit.Click
        Dim ij As Integer
        Dim result As Integer
        Dim openingstock As Double
        Dim stktransid As Double
        Dim stockid As Double
        Dim Transtockid As Integer
        Dim tostockid As Integer
        Dim transqty As Integer
        Dim electclosingstock As Double
        Dim newopenstock As Double
        Dim newCLOSSINGSTOCK As Double
        Dim Movementcode As String
        Dim theSQLstring As String


        Dim chkifexist As Integer
        ' Nothing is written unless every grid row passes the quantity check, even rows that are
        ' not ticked.
        If finalverify() = 0 Then
            If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 1) = -1 Then
                successall = 0
                For ij = 0 To DataGridView.Rows.Count - 1
                    ' Column 3 is the tick box. Rows left unticked are skipped entirely and do not
                    ' touch successall.
                    If DataGridView.Rows(ij).Cells(3).Value = True Then
                        ' Every working value is reset per row. If the destination already has
                        ' history, result stays 0 from here, so the source and destination steps
                        ' still run.
                        result = 0
                        openingstock = 0
                        stktransid = 0
                        stockid = 0
                        transqty = 0
                        electclosingstock = 0
                        Transtockid = 0
                        tostockid = 0
                        Movementcode = ""
                        ' The check is made against column 7, the destination godown, not the
                        ' source.
                        chkifexist = checknewprod(CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), _
                                            CInt(DataGridView.Rows(ij).Cells(9).Value), CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value))
                        If chkifexist = 0 Then
                            ' New ids are max plus one, or 1 on an empty table. For example,
                            ' StockIDs 1 to 40 give 41.
                            If CDbl(db.SelectData("Select count(StockID) from StockMain")) = 0 Then
                                stockid = 1
                            Else
                                stockid = CDbl(db.SelectData("Select max(StockID) as mid from StockMain"))
                                stockid = stockid + 1
                            End If
                            ' The new destination record starts at stock 0. It is followed by a
                            ' zero-quantity transaction using code 1, so later Last(ClosingStock)
                            ' lookups for this godown find a row.
                            result = db.insrtstockmain(stockid, CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), _
                                                   CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, 0)
                            If result = 0 Then
                                If CDbl(db.SelectData("Select count(StockTransactionID) from StockTransaction")) = 0 Then
                                    stktransid = 1
                                Else
                                    stktransid = CDbl(db.SelectData("Select max(StockTransactionID) as mid from StockTransaction"))
                                    stktransid = stktransid + 1
                                End If
                                openingstock = 0
                                transqty = 0
                                Movementcode = db.getTransactioncode(1)

                                ' With opening and quantity both 0, either branch gives a closing
                                ' stock of 0. The branch chosen only matters for which codes are
                                ' accepted.
                                Select Case Movementcode
                                    Case "INI", "PUR", "SALE-RET", "STK-IN", "REV", "CANCELED"
                                        electclosingstock = openingstock + transqty
                                    Case "PUR-RET", "SALE", "CONS", "ISS"
                                        electclosingstock = openingstock - transqty
                                End Select

                                result = db.insrtstocktransact(stktransid, CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), _
                                                               CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, _
                                                               openingstock, transqty, electclosingstock, Movementcode)
                            End If
                        End If

                        ' This is the source-godown step. Column 6 is used in every key below, and
                        ' every write is gated on the previous result being 0.
                        If result = 0 Then

                            theSQLstring = "Select StockID from StockMain where Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" _
                                    + CStr(DataGridView.Rows(ij).Cells(6).Value) + " and GroupID = " + CStr(DataGridView.Rows(ij).Cells(8).Value) _
                                    + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value) + " and ProductID =" + CStr(DataGridView.Rows(ij).Cells(10).Value) _
                                    + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                            Transtockid = CInt(db.SelectData(theSQLstring))

                            Dim closingstock As Double
                            Dim prevclosingstock As Double

                            prevclosingstock = 0
                            theSQLstring = "Select StockValue from StockMain where Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" _
                                    + CStr(DataGridView.Rows(ij).Cells(6).Value) + " and GroupID = " + CStr(DataGridView.Rows(ij).Cells(8).Value) _
                                    + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value) + " and ProductID =" + CStr(DataGridView.Rows(ij).Cells(10).Value) _
                                    + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                            ' The source godown's current StockValue is read by the same key. The
                            ' amount actually posted comes from the transaction history read next.
                            prevclosingstock = CDbl(db.SelectData(theSQLstring))
                            newCLOSSINGSTOCK = prevclosingstock - Val(DataGridView.Rows(ij).Cells(4).Value)
                            If result = 0 Then
                                stktransid = 0
                                If CDbl(db.SelectData("Select count(StockTransactionID) from StockTransaction")) = 0 Then
                                    stktransid = 1
                                Else
                                    stktransid = CDbl(db.SelectData("Select max(StockTransactionID) as mid from StockTransaction"))
                                    stktransid = stktransid + 1
                                End If
                                ' The opening stock is the closing stock of the last
                                ' StockTransaction row for the source godown and this product. The
                                ' ClosingStock column is listed first in the query, and that value
                                ' is what ends up in openingstock.
                                theSQLstring = "SELECT Last(ClosingStock) AS lastOfClosingStock, Last(TransactionDate) AS LastOfTransactionDate"
                                theSQLstring = theSQLstring + " FROM StockTransaction WHERE Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" + CStr(DataGridView.Rows(ij).Cells(6).Value)
                                theSQLstring = theSQLstring + " and GroupID = " + CStr(DataGridView.Rows(ij).Cells(8).Value) + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value)
                                theSQLstring = theSQLstring + " and ProductID =" + CStr(DataGridView.Rows(ij).Cells(10).Value) + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                                openingstock = CDbl(db.SelectData(theSQLstring))
                                transqty = CInt(Val(DataGridView.Rows(ij).Cells(4).Value))
                                ' Code 9 is used for the source side. Whichever string it returns
                                ' picks the sign: with opening 50 and quantity 20, an adding code
                                ' gives 70 and a subtracting code gives 30.
                                Movementcode = db.getTransactioncode(9)
                                ' If the code matches none of the listed strings,
                                ' electclosingstock keeps the value it already held and that value
                                ' is posted.
                                Select Case Movementcode
                                    Case "INI", "PUR", "SALE-RET", "STK-IN", "REP", "CANCELED", "TRANS-FROM"
                                        electclosingstock = openingstock + transqty
                                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO"
                                        electclosingstock = openingstock - transqty
                                    Case Else

                                End Select


                                result = db.insrtstocktransact(stktransid, CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(6).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), _
                                                               CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, openingstock, transqty, electclosingstock, _
                                                                Movementcode)
                                If result = 0 Then
                                    ' StockMain for the source godown is set to the same closing
                                    ' value just written in the transaction, keeping the two
                                    ' tables in step.
                                    result = db.Updatestockmain_whenCorrect(CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(6).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, electclosingstock)
                                Else
                                    ' A failed transaction insert leaves the loop before StockMain
                                    ' is touched, so this row's source stock is unchanged.
                                    Exit For
                                End If
                            Else
                                Exit For
                            End If
                            ' This is the destination-godown step. It repeats the source pattern
                            ' with column 7 in every key.
                            theSQLstring = "Select StockID from StockMain where Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" _
                                    + CStr(DataGridView.Rows(ij).Cells(7).Value) + " and GroupID = " _
                                    + CStr(DataGridView.Rows(ij).Cells(8).Value) + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value) + " and ProductID =" _
                                    + CStr(DataGridView.Rows(ij).Cells(10).Value) + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                            tostockid = CInt(db.SelectData(theSQLstring))

                            closingstock = 0
                            theSQLstring = "Select StockValue from StockMain where Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" _
                                    + CStr(DataGridView.Rows(ij).Cells(7).Value) + " and GroupID = " + CStr(DataGridView.Rows(ij).Cells(8).Value) _
                                    + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value) + " and ProductID =" + CStr(DataGridView.Rows(ij).Cells(10).Value) _
                                    + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                            prevclosingstock = CDbl(db.SelectData(theSQLstring))
                            newopenstock = closingstock + Val(DataGridView.Rows(ij).Cells(4).Value)
                            If result = 0 Then
                                stktransid = 0
                                If CDbl(db.SelectData("Select count(StockTransactionID) from StockTransaction")) = 0 Then
                                    stktransid = 1
                                Else
                                    stktransid = CDbl(db.SelectData("Select max(StockTransactionID) as mid from StockTransaction"))
                                    stktransid = stktransid + 1
                                End If
                                theSQLstring = "SELECT Last(ClosingStock) AS lastOfClosingStock, Last(TransactionDate) AS LastOfTransactionDate"
                                ' The opening stock here is the last closing stock recorded for
                                ' the destination godown. For a freshly created record, that is
                                ' the 0 from the zero-quantity transaction above.
                                theSQLstring = theSQLstring + " FROM StockTransaction WHERE Companyid=" + CStr(DataGridView.Rows(ij).Cells(5).Value) + " and GodownID=" + CStr(DataGridView.Rows(ij).Cells(7).Value)
                                theSQLstring = theSQLstring + " and GroupID = " + CStr(DataGridView.Rows(ij).Cells(8).Value) + " and ProductCompanyID=" + CStr(DataGridView.Rows(ij).Cells(9).Value)
                                theSQLstring = theSQLstring + " and ProductID =" + CStr(DataGridView.Rows(ij).Cells(10).Value) + " and ProductItemID =" + CStr(DataGridView.Rows(ij).Cells(11).Value)
                                openingstock = CDbl(db.SelectData(theSQLstring))
                                transqty = CInt(Val(DataGridView.Rows(ij).Cells(4).Value))
                                ' Code 10 is used for the destination side. With opening 5,
                                ' quantity 20 and an adding code, the closing stock is 25.
                                Movementcode = db.getTransactioncode(10)
                                Select Case Movementcode
                                    Case "INI", "PUR", "SALE-RET", "STK-IN", "REP", "CANCELED", "TRANS-FROM"
                                        electclosingstock = openingstock + transqty
                                    Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO"
                                        electclosingstock = openingstock - transqty


                                End Select
                                result = db.insrtstocktransact(stktransid, CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), _
                                                               CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, openingstock, transqty, electclosingstock, Movementcode)

                                If result = 0 Then
                                    ' The destination StockMain record receives the new closing
                                    ' value. Its success decides whether the memo records are
                                    ' written.
                                    result = db.Updatestockmain_whenCorrect(CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), CInt(DataGridView.Rows(ij).Cells(10).Value), CInt(DataGridView.Rows(ij).Cells(11).Value), dtsaledate.Text, electclosingstock)
                                Else
                                    Exit For

                                End If
                            Else
                                Exit For
                            End If
                        End If

                        If result = 0 Then

                            ' Column 4 is parsed with Val and then CInt, so the recorded quantity
                            ' is a whole number even if the cell held a fraction.
                            result = insrtTrnsferRecords(CInt(DataGridView.Rows(ij).Cells(5).Value), CInt(DataGridView.Rows(ij).Cells(6).Value), CInt(DataGridView.Rows(ij).Cells(7).Value), _
                                                        CInt(DataGridView.Rows(ij).Cells(8).Value), CInt(DataGridView.Rows(ij).Cells(9).Value), CInt(DataGridView.Rows(ij).Cells(10).Value), _
                                                        CInt(DataGridView.Rows(ij).Cells(11).Value), CInt(Val(DataGridView.Rows(ij).Cells(4).Value)))

                            ' successall reflects the most recent ticked row. Any failure here
                            ' sets it to 0 and stops the loop, so the counter update below is
                            ' skipped.
                            If result = 0 Then
                                successall = -1
                            Else
                                successall = 0
                                MsgBox("Error in Transfering Stocks")
                                ' Once the loop is left, no further rows are processed. Stock
                                ' changes already posted for this row and for earlier rows remain.
                                Exit For

                            End If
                        Else
                            Exit For
                        End If


                    End If
                Next

                ' Every row whose memo line is written sets successall to -1, and a failed memo line
                ' sets it back to 0. The bill counter moves once per submit, not once per row, so
                ' all rows of a submit share one memo number.
                If successall = -1 Then
                    ' If no row was ticked, successall is still 0. In that case neither the
                    ' counter update nor the success message happens.
                    Dim climessno As Integer = 0
                    climessno = db.getBillnumber(10) 'returns the billnumber of previous bill
                    climessno = climessno + 1                            'increments the bill number
                    db.updtbillnumber(climessno, dtsaledate.Text, 10)  'updates the billnumber
                    MsgBox("Products Transfer Successfull")
                End If
            Else
                MsgBox("You Do Not Have the Requisite Permission", vbInformation, "Trader")
                btnclose_Click(Nothing, e)
            End If

            ' The form is reset after every submit attempt, successful or not. The memo number is
            ' recomputed from the counter, which has advanced only if successall was -1.
            Call btncancel_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Finds or creates the memo header for the number in txtcashmemno, then appends one detail
    ''' line under it. Returns 0 on success, or the failing insert's result otherwise.
    ''' </summary>
    Private Function insrtTrnsferRecords(ByVal Officeid As Integer, ByVal org_gwdid As Integer, ByVal trns_gwdid As Integer, ByVal grp_id As Integer, ByVal prodcomp_id As Integer, ByVal prod_id As Integer,
                                         ByVal proditm_id As Integer, ByVal qty As Integer)
        Dim TransferMainID As Double
        Dim result As Integer
        result = 0
        TransferMainID = 0
        Dim insertid1 As Double
        insertid1 = 0
        Dim sino As Integer
        sino = 0
        ' With no headers at all, the first one gets id 1. getorderno refreshes the memo number
        ' from the bill counter just before the header is inserted.
        If CDbl(db.SelectData("Select count(TransferID) from TransferTableMain")) = 0 Then
            TransferMainID = 1
            getorderno()

            result = db.insrtTransmain(TransferMainID, txtcashmemno.Text, dtsaledate.Text, CInt(txtofficeid.Text), CInt(txtUsrId.Text), FormatDateTime(Now, DateFormat.ShortDate))


        Else
            ' Headers are matched by memo number. The first ticked row of a submit creates the
            ' header with id max plus one, and later rows in the same submit take the branch below
            ' and reuse it.
            If CDbl(db.SelectData("Select count(TransferID) from TransferTableMain where TrnsferMemoNumb='" + txtcashmemno.Text.Replace("'", "''") + "'")) = 0 Then
                TransferMainID = CDbl(db.SelectData("Select max(TransferID) as mid from TransferTableMain"))
                TransferMainID = TransferMainID + 1
                getorderno()
                result = db.insrtTransmain(TransferMainID, txtcashmemno.Text, dtsaledate.Text, CInt(txtofficeid.Text), CInt(txtUsrId.Text), FormatDateTime(Now, DateFormat.ShortDate))


            Else
                ' The existing header is reused. result stays 0, so the detail insert still
                ' follows.
                TransferMainID = CDbl(db.SelectData("Select TransferID  from TransferTableMain where TrnsferMemoNumb='" + txtcashmemno.Text.Replace("'", "''") + "'"))
            End If
        End If

        If result = 0 Then

            ' Detail ids are numbered across the whole table, and SLno runs within one header. For
            ' example, a header holding SLno 1 and 2 with a table maximum of 57 gives id 58 and
            ' SLno 3.
            If CDbl(db.SelectData("Select count(TransferDetailID) from TransferTableDetail")) = 0 Then
                insertid1 = 1
                sino = 1
            Else
                If CDbl(db.SelectData("Select count(TransferDetailID) from TransferTableDetail where TransferID=" + CStr(TransferMainID))) = 0 Then
                    sino = 1
                    insertid1 = CDbl(db.SelectData("Select max(TransferDetailID) as mid from TransferTableDetail"))
                    insertid1 = insertid1 + 1
                Else
                    sino = CInt(db.SelectData("Select max(SLno) from TransferTableDetail where TransferID=" + CStr(TransferMainID)))
                    sino = sino + 1
                    insertid1 = CDbl(db.SelectData("Select max(TransferDetailID) as mid from TransferTableDetail"))
                    insertid1 = insertid1 + 1

                End If
            End If
            ' Each detail line records the source and destination godowns, the product key and the
            ' whole-number quantity, and its insert result becomes this function's return value.
            result = db.insrtTransdetail(insertid1, TransferMainID, sino, org_gwdid, trns_gwdid, grp_id, prodcomp_id, prod_id, proditm_id, qty)

        End If

        Return result
    End Function
End Class
