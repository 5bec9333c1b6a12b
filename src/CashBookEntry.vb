''' <summary>
''' Records one company's daily cash receipts and payments for one user, and lets that user edit
''' them in place. Load checks permissions, builds the next voucher number, fetches the opening and
''' closing balances for the shown date, fills the grid and binds the ledger list, and clear repeats
''' those steps after every save or cancel. The chk field switches btnadd_Click between inserting a
''' new voucher (1) and updating the grid row picked through column 12 (2). Each save keeps one
''' DailyCashEntryMain row per company and date, whose closing balance moves with every voucher, and
''' one DailyCashTransaction row per voucher. Dates are held as dd/MM/yyyy text in dttodaysdate and
''' reordered to MM/dd/yyyy before being placed between # marks in SQL. The user and company IDs
''' arrive through PassedText and PassedcompText, which must be set before the form loads because
''' every query reads them from the text boxes.
''' </summary>
Public Class CashBookEntry
    Private cmn As New clsComn
    Private db As New clsDB
    ''' <summary>
    ''' Mode flag read by btnadd_Click: 1 inserts a new voucher, 2 updates the row loaded by
    ''' DataGridView_CellClick; clear sets it back to 1.
    ''' </summary>
    Private chk As Integer
    Private cmb As New ComboBox
    ''' <summary>
    ''' Every GetPermission call passes this value; it stays 0 until Load assigns it, so Load must
    ''' run before any save or edit handler.
    ''' </summary>
    Private Moduleid As Integer = 0
    ''' <summary>
    ''' Adds &amp;H200 to the base class style instead of replacing it, so every style the base form
    ''' sets is kept; the value takes effect when the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Setting this also writes into txtUsrId, which the permission checks and the CreatedBy filter
    ''' read, so it has to be set before the form is shown.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            Me.txtUsrId.Text = _passedText
        End Set
    End Property
    Private _passedText As String

    ''' <summary>
    ''' Setting this writes the company ID into txtofficeid, which every query splices in unquoted
    ''' as a number; set it before showing the form.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            Me.txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private _PassedCompText As String

    ''' <summary>
    ''' Runs the setup only when GetPermission returns -1 for at least one of operations 1 to 4 for
    ''' this module; otherwise the form closes and the main form is shown again.
    ''' </summary>
    Private Sub CashBookEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader
        Moduleid = 22
        ' The company ID from txtofficeid is concatenated straight into the SQL, so the text box
        ' must hold a numeric ID or the query fails.
        Me.Label20.Text = "M/S. " & db.SelectData("Select CompanyName from CompanyMaster where Companyid=" & txtofficeid.Text)
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            rdbtnpayment.Checked = True
            getorderno()
            ' Reorders dd/MM/yyyy text to MM/dd/yyyy for the # date literal: characters 3–4 give
            ' the month, 0–1 the day and 6–9 the year. The text must be in exactly that layout, or
            ' Substring throws.
            Dim d1 As String = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
            ' Format with "00.00" pads to at least two integer digits and two decimals, so 5.5
            ' shows as 05.50 and 1234.5 as 1234.50; Val turns an empty result into 0.
            txtopeningbal.Text = Format(Val(db.Getopeningbal(d1, txtofficeid.Text)), "00.00")
            txtclosingbal.Text = Format(Val(db.getclosingbal(d1, txtofficeid.Text)), "00.00")
            ' loaddata reads txtopeningbal for the difference, so the balances must be filled
            ' before it runs.
            loaddata()
            loadcombo()
            cmbledgerid.Focus()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' btnclose_Click does not read its arguments, so Nothing is enough; Exit Sub stops any
            ' further setup after the close.
            btnclose_Click(Nothing, e)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns -1 or 0 as Object, since no return type is declared. It yields 0 only when the date
    ''' it examines has no CashInHandTable row for this company and is not today. That date is the
    ''' latest earlier cash date when today has entries, or the latest date overall when it does
    ''' not; every other path leaves -1.
    ''' </summary>
    Private Function checkprevdayrec()
        checkprevdayrec = -1
        Dim str As String
        Dim d2 As String = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
        ' The inner Max is limited to today's date, so the join counts this company's main rows
        ' dated today; a count above 0 takes the branch that looks back to an earlier day.
        str = "SELECT count(DailyCashID) FROM DailyCashEntryMain INNER JOIN (SELECT Max(CashDate) AS MaxOfCashDate FROM DailyCashEntryMain where CashDate = #" & d2 & "#) as qry"
        str = str & " ON DailyCashEntryMain.CashDate = qry.MaxOfCashDate where CompanyID =" & txtofficeid.Text
        If db.SelectData(str) > 0 Then
            Dim str1 As String
            Dim dtrcd As DataTable
            Dim dCshdate As String
            Dim d As String = ""

            str1 = "SELECT Format(CashDate,""dd/MM/yyyy"") as CashDate1 FROM DailyCashEntryMain WHERE CompanyID =" & txtofficeid.Text & " and CashDate < #" & d2 & "# ORDER BY CashDate;"
            dtrcd = cmn.load_datatable(str1)
            ' Rows come back in ascending CashDate order, so the loop leaves d holding the last
            ' one, the latest earlier date, which is then reordered to MM/dd/yyyy. With no earlier
            ' rows, today's date is used instead.
            If dtrcd.Rows.Count > 0 Then
                For i = 0 To dtrcd.Rows.Count - 1
                    d = dtrcd.Rows(i).Item("CashDate1").ToString()
                Next
                d = d.Substring(3, 2) & "/" & d.Substring(0, 2) & "/" & d.Substring(6, 4)
            Else
                d = d2
            End If

            str = "SELECT Format(CashDate,""dd/MM/yyyy"") as CashDate1 FROM DailyCashEntryMain where CompanyID =" & txtofficeid.Text & " and CashDate=#" & d & "#"
            ' dCshdate comes back as dd/MM/yyyy text and is reordered again for the
            ' CashInHandTable lookup.
            dCshdate = db.SelectData(str)
            Dim d1 As String = dCshdate.Substring(3, 2) & "/" & dCshdate.Substring(0, 2) & "/" & dCshdate.Substring(6, 4)
            If db.SelectData("Select count(CashInHandID) from CashInHandTable where CompanyID =" & txtofficeid.Text & " and CashDate =#" & d1 & "#") > 0 Then
                Exit Function
            Else
                ' A DateDiff of 0 means the date found is today, which happens when no earlier row
                ' existed; that case keeps -1.
                If DateDiff("d", Convert.ToDateTime(dCshdate), Convert.ToDateTime(dttodaysdate.Text)) = 0 Then
                    Exit Function
                Else
                    checkprevdayrec = 0
                End If
            End If
        Else
            ' With no entry for today, the latest CashDate across the whole table is joined back
            ' and only then filtered by company, so a company with no row on that maximum date
            ' gets an empty result.
            str = "SELECT Format(CashDate,""dd/MM/yyyy"") as CashDate1 FROM DailyCashEntryMain INNER JOIN (SELECT Max(CashDate) AS MaxOfCashDate FROM DailyCashEntryMain ) as qry"
            str = str & " ON DailyCashEntryMain.CashDate = qry.MaxOfCashDate where CompanyID =" & txtofficeid.Text
            Dim dCshdate As String = db.SelectData(str)
            ' An empty result means no main row matched for this company, and the function returns
            ' 0.
            If dCshdate = "" Then
                checkprevdayrec = 0
            Else
                Dim d1 As String = dCshdate.Substring(3, 2) & "/" & dCshdate.Substring(0, 2) & "/" & dCshdate.Substring(6, 4)
                If db.SelectData("Select count(CashInHandID) from CashInHandTable where CompanyID =" & txtofficeid.Text & " and CashDate =#" & d1 & "#") > 0 Then
                    Exit Function
                Else
                    If DateDiff("d", Convert.ToDateTime(dCshdate), Convert.ToDateTime(dttodaysdate.Text)) = 0 Then
                        Exit Function
                    Else
                        checkprevdayrec = 0
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Binds the full LedgerMaster list. CellClick uses the ValueMember ID through SelectedValue,
    ''' while saves look the ledger up again by its typed name. Clearing Text after binding leaves
    ''' no ledger preselected.
    ''' </summary>
    Private Sub loadcombo()
        Dim dt As DataTable
        dt = cmn.load_datatable("Select Ledgerid, LedgerName from LedgerMaster order by LedgerName")
        cmbledgerid.DataSource = dt
        cmbledgerid.ValueMember = "Ledgerid"
        cmbledgerid.DisplayMember = "LedgerName"
        cmbledgerid.Text = ""
    End Sub
    ''' <summary>
    ''' Fills the grid with this user's vouchers for the shown date and company, then totals
    ''' receipts and payments for that day. When the user has no rows, nothing below runs, so the
    ''' grid, totals and difference keep what they showed before.
    ''' </summary>
    Private Sub loaddata()
        Dim d1 As String = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
        Dim dtr As DataTable
        Dim sqlstr As String
        sqlstr = "SELECT Format(VoucherDate,""dd/MM/yyyy"") as CashDate1, DailyCashTransaction.Ledgerid, DailyCashTransaction.CompanyID, Mode, Amount, DailyCashID, DailyCashTransid, LedgerName, "
        sqlstr = sqlstr & " Naration, VoucherNumber, CreatedBy "
        sqlstr = sqlstr & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
        sqlstr = sqlstr & " where DailyCashTransaction.CompanyID =" & txtofficeid.Text & " and VoucherDate =#" & d1 & "# and CreatedBy=" & txtUsrId.Text & " order by LedgerName, DailyCashTransid"
        dtr = cmn.load_datatable(sqlstr)
        If dtr.Rows.Count > 0 Then
            DataGridView.Rows.Clear()
            ' The sixteen slots are reused for every row. Grid columns map as 0 serial, 1 date, 2
            ' ledger, 3 narration, 4 mode text, 5 amount, 6 voucher number, 7 transaction ID, 8
            ' main ID, 9 mode code, 10 ledger ID, 11 creator and 13 company. Slot 12 is never
            ' filled; CellClick treats that cell as the edit trigger.
            Dim DataArr1(15) As String
            ' sno is a String, and sno + 1 relies on VB's implicit numeric conversion to count 1,
            ' 2, 3 and so on.
            Dim sno As String = 0
            Dim i As Integer
            For i = 0 To dtr.Rows.Count - 1
                sno = sno + 1
                DataArr1(0) = sno
                DataArr1(1) = dtr.Rows(i).Item("CashDate1").ToString()
                DataArr1(2) = dtr.Rows(i).Item("LedgerName").ToString()
                DataArr1(3) = dtr.Rows(i).Item("Naration").ToString()
                ' Mode 1 shows as Receipt; any other value, including 2, shows as Payment.
                If Val(dtr.Rows(i).Item("Mode").ToString()) = 1 Then
                    DataArr1(4) = "Receipt"
                Else
                    DataArr1(4) = "Payment"
                End If
                DataArr1(5) = Format(Val(dtr.Rows(i).Item("Amount").ToString()), "00.00")
                DataArr1(6) = dtr.Rows(i).Item("VoucherNumber").ToString()
                DataArr1(7) = dtr.Rows(i).Item("DailyCashTransid").ToString()
                DataArr1(8) = dtr.Rows(i).Item("DailyCashID").ToString()
                DataArr1(9) = dtr.Rows(i).Item("Mode").ToString()
                DataArr1(10) = dtr.Rows(i).Item("Ledgerid").ToString()
                DataArr1(11) = dtr.Rows(i).Item("CreatedBy").ToString()
                DataArr1(13) = dtr.Rows(i).Item("CompanyID").ToString()
                DataGridView.Rows.Add(DataArr1)
            Next
            Dim d2 As String = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
            Dim dt1 As DataTable
            Dim crd As Double
            Dim totdbt As Double

            ' Unlike the grid query, these totals do not filter on CreatedBy, so they cover every
            ' user's mode 1 (receipt) entries for the company and date.
            sqlstr = "Select Format(VoucherDate,""dd/MM/yyyy"") as CashDate1, Ledgerid, Mode, Amount from DailyCashTransaction where CompanyID =" & txtofficeid.Text & " and VoucherDate = #" & d2 & "# and mode = 1   order by DailyCashTransid"
            dt1 = cmn.load_datatable(sqlstr)
            totdbt = 0
            crd = 0
            Dim j As Integer
            For j = 0 To dt1.Rows.Count - 1
                totdbt = totdbt + Val(dt1.Rows(j).Item("Amount").ToString())
            Next
            txtdbtamt.Text = Format(Val(totdbt), "00.00")

            sqlstr = "Select Format(VoucherDate,""dd/MM/yyyy"") as CashDate1, Ledgerid, Mode, Amount from DailyCashTransaction where CompanyID =" & txtofficeid.Text & " and VoucherDate = #" & d2 & "# and mode =2  order by DailyCashTransid"
            dtr = cmn.load_datatable(sqlstr)
            For j = 0 To dtr.Rows.Count - 1
                crd = crd + Val(dtr.Rows(j).Item("Amount").ToString())
            Next
            txtcrdamt.Text = Format(Val(crd), "00.00")
            ' Opening plus receipts minus payments: an opening of 100, receipts of 50 and payments
            ' of 30 give 120. The sum is assigned unformatted, so it can show without decimals.
            txtdifference.Text = Val(txtopeningbal.Text) + Val(txtdbtamt.Text) - Val(txtcrdamt.Text)

            Dim rwcnt As Integer
            ' Receipt amounts (mode code 1 in column 9) are painted blue; payments keep the
            ' default colour.
            For rwcnt = 0 To DataGridView.Rows.Count - 1
                If Val(DataGridView.Rows(rwcnt).Cells(9).Value) = 1 Then
                    DataGridView.Rows(rwcnt).Cells(5).Style.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the entry panel to add mode after every save or cancel and refreshes the voucher
    ''' number, balances, ledger list and grid, so they reflect what was just written.
    ''' </summary>
    Private Sub clear()
        rdbtnpayment.Checked = True
        txtamount.Text = ""
        txtnaration.Text = ""
        getorderno()
        Dim d1 As String = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
        txtopeningbal.Text = Format(Val(db.Getopeningbal(d1, txtofficeid.Text)), "00.00")
        txtclosingbal.Text = Format(Val(db.getclosingbal(d1, txtofficeid.Text)), "00.00")
        loadcombo()
        cmbledgerid.Focus()
        ' loaddata runs after the balances are reloaded because it uses txtopeningbal for the
        ' difference.
        loaddata()
        btnadd.Text = "Add"
        chk = 1
    End Sub
    ''' <summary>
    ''' Hands the user and company IDs back to MainFrm, so the main form keeps the same session when
    ''' it is shown again.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    ''' <summary>
    ''' Builds the voucher number as year / prefix / four-digit counter, where the year is shifted
    ''' back for months 1 to 3. A date in month 2 of year Y gives Y−1 and one in month 4 gives Y; a
    ''' counter of 7 ends the number in /0007.
    ''' </summary>
    Private Sub getorderno()
        ' The counter is only read here. btnadd_Click increments and stores it after a successful
        ' insert, so cancelling does not advance it.
        Dim Billnumber As Integer = db.getBillnumber(6)
        Dim yr1 As Integer
        If DateAndTime.Month(Convert.ToDateTime(dttodaysdate.Text)) <= 3 Then
            yr1 = DateAndTime.Year(Convert.ToDateTime(dttodaysdate.Text))
            yr1 = yr1 - 1
        Else
            yr1 = DateAndTime.Year(Convert.ToDateTime(dttodaysdate.Text))
        End If
        txtcashmemno.Text = CStr(yr1) + "/" + db.getprefix(6) + "/" + Format(Val(Billnumber), "0000")
    End Sub
    ''' <summary>
    ''' Returns 0 when every check passes and -1 otherwise. The checks do not stop at the first
    ''' failure, so one click can raise several messages; a blank amount shows both the blank
    ''' message and the not-numeric message.
    ''' </summary>
    Private Function verify()
        verify = 0

        If cmbledgerid.Text = "" Then
            MsgBox("Ledger Not Selected", MsgBoxStyle.Information, "Trader")
            verify = -1
        End If

        If txtamount.Text = "" Then
            MsgBox("Amount cannot be blank", MsgBoxStyle.Information, "Trader")
            verify = -1
        End If
        If IsNumeric(txtamount.Text) Then
            If rdbtnpayment.Checked Then
                ' Rejects a payment that would take the closing balance below zero, e.g. a closing
                ' of 100 with an amount of 150 gives −50. Through the first comparison it also
                ' rejects any negative amount, because closing − amount exceeds closing only when
                ' the amount is below zero.
                If Val(txtclosingbal.Text) < (Val(txtclosingbal.Text) - Val(txtamount.Text)) Or (Val(txtclosingbal.Text) - Val(txtamount.Text)) < 0 Then
                    MsgBox("Not Enough Cash to Pass this Voucher", MsgBoxStyle.Information, "Trader")
                    verify = -1
                End If
            End If
        Else
            MsgBox("Amount has to be numbers", MsgBoxStyle.Information, "Trader")
            verify = -1
        End If

        If Not rdbtnpayment.Checked And Not rdbtnreceipt.Checked Then
            MsgBox("Selection has not been made", MsgBoxStyle.Information, "Trader")
            verify = -1
        End If
    End Function

    ''' <summary>
    ''' Only a click in column 12 of the current row starts editing. After confirmation and a
    ''' permission 2 check, the row's values are copied into the inputs and chk becomes 2.
    ''' btnadd_Click then rereads the grid's current row, so the row selected at save time is the
    ''' one updated.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DataGridView.CurrentRow.Cells(12).Selected Then
            If MsgBox("Do You want to edit this selected Record ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                If db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then
                    btnadd.Text = "Update"
                    chk = 2
                    ' SelectedValue picks the bound ledger by the ID in column 10. Text is then
                    ' set from column 2 because saves resolve the ledger by name.
                    cmbledgerid.SelectedValue = DataGridView.CurrentRow.Cells(10).Value
                    cmbledgerid.Text = DataGridView.CurrentRow.Cells(2).Value
                    txtamount.Text = DataGridView.CurrentRow.Cells(5).Value
                    txtnaration.Text = DataGridView.CurrentRow.Cells(3).Value
                    If Val(DataGridView.CurrentRow.Cells(9).Value) = 1 Then
                        rdbtnreceipt.Checked = True
                    Else
                        rdbtnpayment.Checked = True
                    End If
                    txtcashmemno.Text = DataGridView.CurrentRow.Cells(6).Value
                    ' The voucher's own date (dd/MM/yyyy from column 1) replaces the shown date,
                    ' so the update works on the day the voucher belongs to.
                    dttodaysdate.Text = DataGridView.CurrentRow.Cells(1).Value
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    ' A user without edit permission is sent back to the main form, not just
                    ' refused.
                    btnclose_Click(Nothing, e)
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving requires permission 1 or 2 and then a passing verify. Add mode (chk 1) resolves the
    ''' ledger, moves the closing balance, writes the day's main row and inserts a transaction.
    ''' Update mode (chk 2) recomputes the balance from the old and new amounts and rewrites the
    ''' transaction. Both paths end in btncancel_Click, which resets the form through clear.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then
            If verify() = 0 Then
                If chk = 1 Then
                    Dim Cashamt, pCashamt As Double
                    Dim res As Integer
                    Dim voucherledgerid As Integer
                    res = 0
                    voucherledgerid = 0
                    Cashamt = 0.0
                    pCashamt = 0.0
                    ' Cashamt keeps the closing balance from before this voucher, so it can be
                    ' written back if the transaction step fails.
                    Cashamt = Val(txtclosingbal.Text)
                    pCashamt = Val(txtclosingbal.Text)
                    Try
                        ' Ledger IDs are allocated as max + 1, or 1 for an empty table. A name not
                        ' yet in LedgerMaster is inserted as a new ledger, so typing a new name
                        ' into the combo creates it.
                        If db.SelectData("Select count(Ledgerid) from LedgerMaster") = 0 Then
                            voucherledgerid = 1
                            res = db.insrtledger(voucherledgerid, cmbledgerid.Text, txtofficeid.Text)
                            If res = -1 Then
                                Exit Sub
                            End If
                        Else
                            ' Single quotes in the name are doubled so the name can sit inside the
                            ' quoted SQL literal.
                            If db.SelectData("Select count(LedgerName) from LedgerMaster where LedgerName ='" & Replace(cmbledgerid.Text, "'", "''") & "'") = 0 Then
                                voucherledgerid = db.SelectData("Select max(Ledgerid) as mid from LedgerMaster")
                                voucherledgerid = voucherledgerid + 1
                                res = db.insrtledger(voucherledgerid, cmbledgerid.Text, txtofficeid.Text)
                                If res = -1 Then
                                    Exit Sub
                                End If
                            Else
                                voucherledgerid = db.SelectData("Select Ledgerid from LedgerMaster where LedgerName ='" & Replace(cmbledgerid.Text, "'", "''") & "'")
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Exception : " & ex.Message, "")
                        Exit Sub
                    End Try

                    Dim rtrnval1 As Integer = 0
                    Dim cashmode As Integer = 0
                    Dim dailycashid As Double = 0
                    Dim dailytransid As Double = 0
                    Dim closebal As Double = 0
                    Dim d1, wherecls As String

                    ' The closing balance text moves by the amount: a closing of 500 becomes 700
                    ' for a receipt of 200 or 300 for a payment of 200. cashmode records 1 or 2 to
                    ' match the grid's mode codes.
                    If rdbtnreceipt.Checked = True Then
                        txtclosingbal.Text = Val(txtclosingbal.Text) + Val(txtamount.Text)
                        cashmode = 1
                    End If
                    If rdbtnpayment.Checked = True Then
                        txtclosingbal.Text = Val(txtclosingbal.Text) - Val(txtamount.Text)
                        cashmode = 2
                    End If


                    d1 = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)

                    ' Each company and date has one main row. If none exists yet, a new ID is
                    ' allocated as max + 1 (1 for an empty table) and rtrnval1 stays 0, which
                    ' selects the insert below. Otherwise the existing ID is reused and rtrnval1 =
                    ' −1 selects the update.
                    If db.SelectData("Select count(DailyCashID) from DailyCashEntryMain") = 0 Then
                        dailycashid = 1
                    Else
                        wherecls = "Select count(DailyCashID) from DailyCashEntryMain where CompanyID=" & txtofficeid.Text & " and CashDate =#" & d1 & "#"
                        If db.SelectData(wherecls) = 0 Then
                            dailycashid = db.SelectData("Select max(DailyCashID) as mid from DailyCashEntryMain")
                            dailycashid = dailycashid + 1
                        Else
                            rtrnval1 = -1
                            wherecls = "Select DailyCashID from DailyCashEntryMain where CompanyID=" & txtofficeid.Text & " and CashDate =#" & d1 & "#"
                            dailycashid = db.SelectData(wherecls)
                        End If
                    End If

                    Try
                        If rtrnval1 = 0 Then
                            ' Both calls store the opening balance and the new closing balance now
                            ' in txtclosingbal.
                            res = db.InsertCashMain(dailycashid, dttodaysdate.Text, txtofficeid.Text, txtopeningbal.Text, txtclosingbal.Text)
                        Else
                            res = db.UpdtCashMain(dailycashid, d1, txtopeningbal.Text, txtclosingbal.Text)
                        End If

                        ' A result of 0 from the main-row call counts as success; only then is the
                        ' transaction written.
                        If res = 0 Then
                            Try
                                ' Transaction IDs follow the same max + 1 scheme, starting at 1
                                ' for an empty table.
                                If db.SelectData("Select count(DailyCashTransid) from DailyCashTransaction") = 0 Then
                                    dailytransid = 1
                                Else
                                    dailytransid = db.SelectData("Select max(DailyCashTransid) as mid from DailyCashTransaction")
                                    dailytransid = dailytransid + 1
                                End If

                                res = db.insertCashTrans(dailytransid, dailycashid, txtcashmemno.Text, dttodaysdate.Text, txtofficeid.Text, voucherledgerid, cashmode, Val(txtamount.Text), txtnaration.Text, Val(txtUsrId.Text), dttodaysdate.Text)

                                ' The voucher counter advances only after a successful insert, so
                                ' the next getorderno call shows the following number.
                                If res = 0 Then
                                    Dim Billnumber1 As Integer = db.getBillnumber(6)
                                    Billnumber1 = Billnumber1 + 1
                                    db.updtbillnumber(Billnumber1, dttodaysdate.Text, 6)
                                    MsgBox("Cash Voucher Generated Successfully", MsgBoxStyle.Information, "Trader")
                                Else
                                    ' On failure the main row's balance goes back to the
                                    ' pre-voucher Cashamt, undoing the change written above.
                                    closebal = Cashamt
                                    db.updtcsh(dailycashid, dttodaysdate.Text, closebal)
                                    MsgBox("Error Generating Cash Voucher", MsgBoxStyle.Information, "Trader")
                                End If
                            Catch ex As Exception
                                ' If the insert threw, any transaction row with the new ID is
                                ' deleted and the balance is restored to Cashamt.
                                db.SelectData("Delete from DailyCashTransaction where DailyCashTransid=" & dailytransid)
                                closebal = Cashamt
                                db.updtcsh(dailycashid, dttodaysdate.Text, closebal)
                                MsgBox("Error Generating Cash Voucher", MsgBoxStyle.Information, "Trader")
                            End Try
                        Else
                            MsgBox("Error Generating Cash Voucher", MsgBoxStyle.Information, "Trader")
                        End If
                    Catch ex As Exception
                        ' The main row is deleted only when this save created it (rtrnval1 = 0)
                        ' and the call reported −1.
                        If res = -1 And rtrnval1 = 0 Then
                            db.SelectData("Delete from DailyCashEntryMain where DailyCashID=" & dailycashid)
                        End If
                        MsgBox("Error Generating Cash Voucher", MsgBoxStyle.Information, "Trader")
                    End Try
                    ' clear refreshes the grid, balances and voucher number whatever the outcome,
                    ' and returns the form to add mode.
                    btncancel_Click(Nothing, e)
                    Exit Sub

                ElseIf chk = 2 Then

                    Dim cashmode As Integer
                    Dim voucherledgerid As Integer
                    Dim rtrnval As Integer
                    Dim dailycashid, dailytransid As Double
                    Dim pvalue As Double
                    Dim d1 As String
                    Dim prevamt, Cashamt, pCashamt As Double
                    ' The old amount, main ID and transaction ID come from the grid's current row,
                    ' which must still be the row chosen in CellClick.
                    pvalue = DataGridView.CurrentRow.Cells(5).Value
                    d1 = dttodaysdate.Text.Substring(3, 2) & "/" & dttodaysdate.Text.Substring(0, 2) & "/" & dttodaysdate.Text.Substring(6, 4)
                    dailycashid = DataGridView.CurrentRow.Cells(8).Value
                    dailytransid = DataGridView.CurrentRow.Cells(7).Value
                    prevamt = 0
                    cashmode = 0
                    voucherledgerid = 0
                    rtrnval = 0
                    Cashamt = 0.0
                    pCashamt = 0.0
                    '=====================================ledger master ==========================
                    Cashamt = Val(txtclosingbal.Text)
                    ' Cashamt keeps the balance from before the edit so a failed update can
                    ' restore it; pCashamt is adjusted below from the old and new vouchers.
                    pCashamt = Val(txtclosingbal.Text)
                    ' Resolves the ledger as in add mode: an unknown name is inserted with ID max
                    ' + 1 (or 1), and a known name returns its existing ID.
                    If db.SelectData("Select count(LedgerName) from LedgerMaster where LedgerName ='" & Replace(cmbledgerid.Text, "'", "''") & "'") = 0 Then
                        If db.SelectData("Select count(Ledgerid) from LedgerMaster") = 0 Then
                            voucherledgerid = 1
                            rtrnval = db.insrtledger(voucherledgerid, cmbledgerid.Text, txtofficeid.Text)
                            If rtrnval = -1 Then
                                Exit Sub
                            End If
                        Else
                            voucherledgerid = db.SelectData("Select max(Ledgerid) as mid from LedgerMaster")
                            voucherledgerid = voucherledgerid + 1
                            rtrnval = db.insrtledger(voucherledgerid, cmbledgerid.Text, txtofficeid.Text)
                            If rtrnval = -1 Then
                                Exit Sub
                            End If
                        End If
                    Else
                        voucherledgerid = db.SelectData("Select Ledgerid from LedgerMaster where LedgerName ='" & Replace(cmbledgerid.Text, "'", "''") & "'")
                    End If

                    ' For a receipt that stays a receipt, the balance moves by new − old. With a
                    ' closing of 500 and an old amount of 100, a new 150 gives 550, a new 80 gives
                    ' 480, and an unchanged amount leaves 500.
                    If rdbtnreceipt.Checked = True Then
                        If DataGridView.CurrentRow.Cells(9).Value = 1 Then
                            If Val(txtamount.Text) > pvalue Then
                                prevamt = Val(txtamount.Text) - pvalue
                                pCashamt = pCashamt + prevamt
                            ElseIf Val(txtamount.Text) < pvalue Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt - prevamt
                            Else
                                prevamt = pvalue - Val(txtamount.Text)
                                If prevamt = 0 Then
                                    pCashamt = pCashamt
                                End If
                            End If
                        Else
                            ' For a payment changed to a receipt, each branch adds back the old
                            ' payment and adds the new receipt, giving closing + new + old. A
                            ' closing of 500, an old payment of 100 and a new receipt of 150 give
                            ' 500 + 50 + 100 + 100 = 750.
                            If Val(txtamount.Text) > pvalue Then
                                prevamt = Val(txtamount.Text) - pvalue
                                pCashamt = pCashamt + prevamt + pvalue
                                pCashamt = pCashamt + pvalue
                            ElseIf Val(txtamount.Text) < pvalue Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt + pvalue
                                pCashamt = pCashamt - prevamt + pvalue
                            ElseIf DataGridView.CurrentRow.Cells(9).Value <> 1 Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt + Val(txtamount.Text)
                                pCashamt = pCashamt + pvalue
                            Else
                                prevamt = pvalue - Val(txtamount.Text)
                            End If
                        End If
                    End If

                    ' For a payment that stays a payment, the balance moves by old − new: with a
                    ' closing of 500 and an old payment of 100, a new 150 gives 450 and a new 80
                    ' gives 520.
                    If rdbtnpayment.Checked = True Then
                        If DataGridView.CurrentRow.Cells(9).Value = 2 Then
                            If Val(txtamount.Text) > pvalue Then
                                prevamt = Val(txtamount.Text) - pvalue
                                pCashamt = pCashamt - prevamt
                            ElseIf Val(txtamount.Text) < pvalue Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt + prevamt
                            Else
                                prevamt = pvalue - Val(txtamount.Text)
                                If prevamt = 0 Then
                                    pCashamt = pCashamt
                                End If
                            End If
                        Else
                            ' For a receipt changed to a payment, each branch removes both the old
                            ' receipt and the new payment, giving closing − new − old. A closing
                            ' of 500, an old receipt of 100 and a new payment of 150 give 500 − 50
                            ' − 100 − 100 = 250.
                            If Val(txtamount.Text) > pvalue Then
                                prevamt = Val(txtamount.Text) - pvalue
                                pCashamt = pCashamt - prevamt - pvalue
                                pCashamt = pCashamt - pvalue
                            ElseIf Val(txtamount.Text) < pvalue Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt - pvalue
                                pCashamt = pCashamt + prevamt - pvalue
                            ElseIf DataGridView.CurrentRow.Cells(9).Value <> 2 Then
                                prevamt = pvalue - Val(txtamount.Text)
                                pCashamt = pCashamt - Val(txtamount.Text)
                                pCashamt = pCashamt - pvalue
                            Else
                                prevamt = pvalue - Val(txtamount.Text)
                            End If
                        End If
                    End If
                    ' The recomputed balance is written to the main row before the transaction is
                    ' rewritten, which is why a failure below must put Cashamt back.
                    db.updtcsh(dailycashid, d1, pCashamt)

                    If rdbtnreceipt.Checked = True Then
                        cashmode = 1
                    End If
                    If rdbtnpayment.Checked = True Then
                        cashmode = 2
                    End If

                    If rdbtnreceipt.Checked = True Then
                        cashmode = 1
                    End If
                    If rdbtnpayment.Checked = True Then
                        cashmode = 2
                    End If

                    ' The transaction ID, main ID and company ID come from grid columns 7, 8 and
                    ' 13, so the edited record keeps its identity; the ledger, mode, amount and
                    ' narration come from the inputs.
                    rtrnval = db.UpdateCashTrans(DataGridView.CurrentRow.Cells(7).Value, DataGridView.CurrentRow.Cells(8).Value, txtcashmemno.Text, dttodaysdate.Text, DataGridView.CurrentRow.Cells(13).Value, voucherledgerid, cashmode, Val(txtamount.Text), txtnaration.Text, Val(txtUsrId.Text), dttodaysdate.Text)
                    If rtrnval = 0 Then
                        MsgBox("Cash Updated Successfully", MsgBoxStyle.Information, "Trader")
                    Else
                        ' Restores the pre-edit balance written above when the transaction update
                        ' fails.
                        pCashamt = Cashamt
                        db.updtcsh(dailycashid, dttodaysdate.Text, pCashamt)
                        MsgBox("Error Updating Cash", MsgBoxStyle.Information, "Trader")
                    End If
                    ' Returns to add mode and reloads everything, as the add path does.
                    btncancel_Click(Nothing, e)
                End If
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each menu item forwards to the matching button handler, so the menu and the buttons share
    ''' one code path.
    ''' </summary>
    Private Sub AddUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddUpdateToolStripMenuItem.Click
        btnadd_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Only switches the entry type; balances are not recalculated until the voucher is saved.
    ''' </summary>
    Private Sub ReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptToolStripMenuItem.Click
        rdbtnreceipt.Checked = True
    End Sub

    Private Sub PaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentToolStripMenuItem.Click
        rdbtnpayment.Checked = True
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        btncancel_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Cancelling discards any edit in progress by running clear, which also leaves update mode.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        clear()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub
End Class
