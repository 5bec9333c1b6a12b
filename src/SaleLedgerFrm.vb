''' <summary>
''' Shows a sale ledger built from ReceiptTable. It offers either one summary row per cash memo
''' within a chosen receipt-date range, or every receipt row with no date limit, for all parties or
''' for one chosen party. The caller sets PassedText and PassedcompText before the form loads. Load
''' then reads the user id to check permission and fill the party list. btnshow_Click builds the
''' query, fills the grid for the chosen mode, runs GenerateUniqueData and writes the totals. User
''' id 1 gets rows of every company; any other user gets only rows of the passed office id, and only
''' memos whose SaleTableMain row reads as permanent. Closing hands both ids back to MainFrm and
''' shows it again.
''' </summary>
Public Class SaleLedgerFrm
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0
    Dim REPName As String = ""
    Dim _PassedCompText As String
    Dim _passedText As String

    ''' <summary>
    ''' Adds the Win32 CS_NOCLOSE class style (&amp;H200), which disables the window's close box.
    ''' The user then leaves through btnclose_Click, which is the path that passes the ids back to
    ''' MainFrm and shows it.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Also copies the value into txtUsrId. Load, loadcombo and btnshow_Click all read the user id
    ''' from that box with CInt, so this must be set to a whole number before the form loads; an
    ''' empty box makes CInt throw.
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
    ''' Copies the value into txtofficeid, which every non-admin query reads with Val. Val turns
    ''' empty or non-numeric text into 0, so a missing office id filters on CompanyID = 0 rather
    ''' than failing.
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

    ''' <summary>
    ''' Sets up the form only when permission is granted; otherwise it warns and leaves at once.
    ''' </summary>
    Private Sub SaleLedgerFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = db.getheader
        REPName = "Sale Ledgers"
        ' The module id is looked up from the fixed report name "Sale Ledgers" through the report
        ' type, so the permission check depends on that name existing in the database.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))

        ' Only a GetPermission result of -1 for this user, module and the value 4 counts as
        ' allowed; any other number takes the refusal branch. Checking the Summary and All buttons
        ' fires their CheckedChanged handlers, which show the date pickers and hide the party
        ' combo.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loadcombo()
            SummaryGrid.Rows.Clear()
            Detailgrid.Rows.Clear()
            rdbtnsummary.Checked = True
            rdbtnAll.Checked = True
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' Calls the close handler directly so the refused user is sent back to MainFrm with
            ' the same ids.
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills the party combo with parties that have at least one receipt, since the INNER JOIN
    ''' drops parties with none. DISTINCT keeps one entry per party id. User id 1 sees parties from
    ''' every company; other users see only those with receipts under their office id.
    ''' </summary>
    Private Sub loadcombo()
        Dim query As String
        Dim dtable As DataTable
        If CInt(txtUsrId.Text) = 1 Then
            query = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            query = query & " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            query = query & " order by PartyName, ReceiptTable.SellerPartyid;"
        Else
            query = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            query = query & " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            query = query & " where ReceiptTable.CompanyID =" & Val(txtofficeid.Text) & " order by PartyName, ReceiptTable.SellerPartyid;"
        End If
        dtable = cmn.load_datatable(query)

        ' The data source is set before DisplayMember and ValueMember. SelectedValue therefore
        ' yields the SellerPartyid that btnshow_Click places in its party filter. If the list is
        ' empty, Text stays blank and the Show button's "Select Party" check stops the run.
        cmbpartyid.DataSource = dtable
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyid"

    End Sub

    ''' <summary>
    ''' Closes this form first and then pushes the user and office ids into MainFrm before showing
    ''' it, so MainFrm gets the same session values it handed over.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()

    End Sub

    ''' <summary>
    ''' Detail mode queries every receipt regardless of date, so the range pickers are hidden to
    ''' match.
    ''' </summary>
    Private Sub rdbtndetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtndetail.CheckedChanged
        If rdbtndetail.Checked = True Then
            Label2.Visible = False
            Label7.Visible = False
            dtfromdate.Visible = False
            dttodate.Visible = False
        End If
    End Sub

    Private Sub rdbtnsummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnsummary.CheckedChanged
        If rdbtnsummary.Checked = True Then
            Label2.Visible = True
            Label7.Visible = True
            dtfromdate.Visible = True
            dttodate.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' With All chosen the party filter is not used, so the combo and its label are hidden.
    ''' </summary>
    Private Sub rdbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAll.CheckedChanged
        If rdbtnAll.Checked = True Then
            Label1.Visible = False
            cmbpartyid.Visible = False
        End If
    End Sub

    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnparticular.Checked = True Then
            Label1.Visible = True
            cmbpartyid.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its opening state: Summary and All selected, both grids emptied and both
    ''' result boxes hidden.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Label1.Visible = False
        cmbpartyid.Visible = False
        rdbtnsummary.Checked = True
        rdbtnAll.Checked = True
        SummaryGrid.Rows.Clear()
        SummaryGroupbox.Visible = False
        DetailGroupBox.Visible = False
        Detailgrid.Rows.Clear()
        ' Called by hand because setting Checked to True on a button that is already checked
        ' raises no CheckedChanged. Without this call, a Cancel while Summary was already selected
        ' would not restore the date pickers.
        rdbtnsummary_CheckedChanged(Nothing, e)
    End Sub

    ''' <summary>
    ''' Builds and shows the ledger. Summary mode returns one row per cash memo, party and company
    ''' among receipts dated in the range. Detail mode returns every receipt row with no date
    ''' filter. Each mode then fills its grid row by row, blanks repeated values, and totals the
    ''' grid.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim fromdate, Todate As String
        Dim Mydata As DataTable
        Dim query As String
        Dim slno As String
        Dim tot, totdisc, totpaid, totdue As Double
        Dim INrow As Integer
        Dim Arow() As String

        Dim tot1, totdisc1, totpaid1, totdue1 As Double
        Dim INrow1 As Integer
        Dim Arow1() As String

        Dim i, j As Integer
        Dim VcDataTable As DataTable
        Dim chkPerm As Integer

        'Validations **************************************************
        If rdbtnAll.Checked = False And rdbtnparticular.Checked = False And rdbtndetail.Checked = False And rdbtnsummary.Checked = False Then
            MsgBox("Selection has not been made", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Checks the combo's display text rather than SelectedValue, so an empty party list is
        ' caught here before the query is built.
        If rdbtnparticular.Checked = True And cmbpartyid.Text = "" Then
            MsgBox("Select Party", MsgBoxStyle.Information)
            Exit Sub
        End If
        'End Validations **********************************************
        fromdate = dtfromdate.Text.Substring(3, 2) & "/" & dtfromdate.Text.Substring(0, 2) & "/" & dtfromdate.Text.Substring(6, 4)
        Todate = dttodate.Text.Substring(3, 2) & "/" & dttodate.Text.Substring(0, 2) & "/" & dttodate.Text.Substring(6, 4)
        'output for summary ------------------------------------------
        If rdbtnsummary.Checked = True Then
            DetailGroupBox.Visible = False
            Detailgrid.Rows.Clear()
            SummaryGroupbox.Visible = True
            SummaryGrid.Rows.Clear()
            ' The four summary queries differ only in their WHERE clause. User id 1 skips the
            ' company filter, and Particular adds the chosen party. All four group and order the
            ' same way, which GenerateUniqueData relies on.
            If rdbtnAll.Checked = True Then


                If CInt(txtUsrId.Text) = 1 Then
                    query = "SELECT Max(GrandtotalAmount) as SumGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, CashMemoNumb, "
                    query = query & " format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, CompanyID"
                    query = query & " FROM ReceiptTable "
                    query = query & " Where ReceiptDate >=#" & fromdate & "# and ReceiptDate <=#" & Todate & "#"
                    ' All receipts of one cash memo within the range collapse into one row: the bill
                    ' once, paid and discount summed. The range filter is on ReceiptDate, not on the
                    ' memo date.
                    query = query & " GROUP BY CashMemoNumb, CashMemoDate, SellerPartyid, CompanyID"
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid;"
                Else
                    query = "SELECT Max(GrandtotalAmount) as SumGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, CashMemoNumb, "
                    query = query & " format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, CompanyID"
                    query = query & " FROM ReceiptTable "
                    ' Val on the office id gives 0 for empty text, so a blank office id returns no
                    ' rows rather than an error.
                    query = query & " Where CompanyID =" & Val(txtofficeid.Text) & " and ReceiptDate >=#" & fromdate & "# and ReceiptDate <=#" & Todate & "#"
                    query = query & " GROUP BY CashMemoNumb, CashMemoDate, SellerPartyid, CompanyID"
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid;"

                End If
            End If
            If rdbtnparticular.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    query = "SELECT Max(GrandtotalAmount) as SumGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, CashMemoNumb, "
                    query = query & " format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, CompanyID"
                    query = query & " FROM ReceiptTable "
                    ' Max of GrandtotalAmount gives the bill amount once per memo group, because
                    ' each receipt of a memo repeats the same total. Paid and discount are summed
                    ' over the receipts in range.
                    query = query & " Where SellerPartyid = " & Val(cmbpartyid.SelectedValue) & " and ReceiptDate >=#" & fromdate & "# and ReceiptDate <=#" & Todate & "#"
                    query = query & " GROUP BY CashMemoNumb, CashMemoDate, SellerPartyid, CompanyID"
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid;"
                Else
                    query = "SELECT Max(GrandtotalAmount) as SumGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, CashMemoNumb, "
                    query = query & " format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, CompanyID"
                    query = query & " FROM ReceiptTable "
                    query = query & " Where CompanyID =" & Val(txtofficeid.Text) & " and SellerPartyid = " & Val(cmbpartyid.SelectedValue) & " and ReceiptDate >=#" & fromdate & "# and ReceiptDate <=#" & Todate & "#"
                    query = query & " GROUP BY CashMemoNumb, CashMemoDate, SellerPartyid, CompanyID"
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid;"

                End If
            End If
            ' The same two-branch row building runs for both result sets below. Administrators get
            ' every row; other users get only memos checked as permanent.
            Mydata = cmn.load_datatable(query)
            If Mydata.Rows.Count > 0 Then
                ' slno counts only rows actually added, so memos skipped for not being permanent
                ' leave no gaps in the serial numbers.
                slno = 0

                For INrow = 0 To Mydata.Rows.Count - 1
                    ' Eleven slots are allocated but only indexes 0 to 8 are filled here, matching
                    ' the summary grid's columns.
                    ReDim Arow(10)

                    If CInt(txtUsrId.Text) = 1 Then
                        slno = slno + 1
                        Arow(0) = slno
                        Arow(1) = db.getcompname(Mydata.Rows(INrow)("CompanyID").ToString)
                        Arow(2) = db.getPartyName(Mydata.Rows(INrow)("SellerPartyid").ToString, 1)
                        Arow(3) = Mydata.Rows(INrow)("CashMemoNumb").ToString
                        Arow(4) = Mydata.Rows(INrow)("CashMemoDate1").ToString
                        Arow(5) = Mydata.Rows(INrow)("SumGrandtotalAmount").ToString
                        Arow(6) = Mydata.Rows(INrow)("SumOfDiscountAmt").ToString
                        Arow(7) = Mydata.Rows(INrow)("SumOfPaidAmount").ToString
                        ' The due figure is the lowest BalanceAmount over every receipt of this
                        ' memo and party, with no date limit. It can therefore reflect receipts
                        ' after the range end. The memo number has single quotes doubled so it
                        ' fits inside the quoted SQL literal.
                        Arow(8) = db.SelectData("Select Min(BalanceAmount) AS MinOfBalanceAmount from ReceiptTable where CashMemoNumb = '" & Mydata.Rows(INrow)("CashMemoNumb").ToString.Replace("'", "''") & "' and SellerPartyid = " & Mydata.Rows(INrow)("SellerPartyid").ToString)
                        SummaryGrid.Rows.Add(Arow)
                    Else
                        chkPerm = 0
                        ' The permanent flag is looked up by memo number alone, without company or
                        ' party, so the first matching SaleTableMain row decides.
                        query = "Select YNPermanent from SaleTableMain where CashMemoNumb='" & Mydata.Rows(INrow)("CashMemoNumb").ToString.Replace("'", "''") & "'"
                        ' Convert.ToBoolean turns the stored flag into True or False. Storing that
                        ' in an Integer gives -1 for True and 0 for False in Visual Basic, which
                        ' is why the test below compares with -1.
                        chkPerm = Convert.ToBoolean(db.SelectData(query))
                        If chkPerm = -1 Then
                            slno = slno + 1
                            Arow(0) = slno
                            Arow(1) = db.getcompname(Mydata.Rows(INrow)("CompanyID").ToString)
                            Arow(2) = db.getPartyName(Mydata.Rows(INrow)("SellerPartyid").ToString, 1)
                            Arow(3) = Mydata.Rows(INrow)("CashMemoNumb").ToString
                            Arow(4) = Mydata.Rows(INrow)("CashMemoDate1").ToString
                            Arow(5) = Mydata.Rows(INrow)("SumGrandtotalAmount").ToString
                            Arow(6) = Mydata.Rows(INrow)("SumOfDiscountAmt").ToString
                            Arow(7) = Mydata.Rows(INrow)("SumOfPaidAmount").ToString
                            Arow(8) = db.SelectData("Select Min(BalanceAmount) AS MinOfBalanceAmount from ReceiptTable where CashMemoNumb = '" & Mydata.Rows(INrow)("CashMemoNumb").ToString.Replace("'", "''") & "' and SellerPartyid = " & Mydata.Rows(INrow)("SellerPartyid").ToString)
                            SummaryGrid.Rows.Add(Arow)

                        End If

                    End If


                Next
                ' Totals are summed from the grid rather than the query, so rows skipped for
                ' non-admin users are left out. Val treats a blank or non-numeric cell as 0.
                tot = 0
                totdisc = 0
                totdue = 0
                totpaid = 0
                For j = 0 To SummaryGrid.Rows.Count - 1
                    tot = tot + Val(SummaryGrid.Rows(j).Cells(5).Value)
                    totdisc = totdisc + Val(SummaryGrid.Rows(j).Cells(6).Value)
                    totpaid = totpaid + Val(SummaryGrid.Rows(j).Cells(7).Value)
                    totdue = totdue + Val(SummaryGrid.Rows(j).Cells(8).Value)
                Next
                ' In summary mode this blanks only repeated company names, so running it after the
                ' totals does not change the sums.
                GenerateUniqueData()

                ' The "00.00" pattern forces at least two integer digits and two decimals: 5 shows
                ' as "05.00" and 1234.5 as "1234.50".
                txtsumbill.Text = Format(Val(tot), "00.00")
                txtsumdisc.Text = Format(Val(totdisc), "00.00")
                txtsumpaid.Text = Format(Val(totpaid), "00.00")
                txtsumdue.Text = Format(Val(totdue), "00.00")

            Else
                ' Shown when the query itself returns no rows. When rows exist but all are skipped
                ' for non-admin users, the grid stays empty and the totals show "00.00" instead.
                MsgBox("No Sale Records found", MsgBoxStyle.Information)
            End If
        End If
        'output for Detail ------------------------------------------
        If rdbtndetail.Checked = True Then
            SummaryGroupbox.Visible = False
            SummaryGrid.Rows.Clear()
            DetailGroupBox.Visible = True
            Detailgrid.Rows.Clear()
            ' The detail queries have no date condition, so they list every receipt for the chosen
            ' scope. They are ordered by company, memo, memo date, party and ReceiptID, so all
            ' receipts of one memo sit together in receipt order.
            If rdbtnAll.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    query = "SELECT GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, ReceiptTable.CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, "
                    query = query & " format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1, SellerPartyid, ReceiptID, CompanyID"
                    query = query & " FROM ReceiptTable"
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid, ReceiptID;"
                Else
                    query = "SELECT GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, ReceiptTable.CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, "
                    query = query & " format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1, SellerPartyid, ReceiptID, CompanyID"
                    query = query & " FROM ReceiptTable " & " Where CompanyID =" & Val(txtofficeid.Text)
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid, ReceiptID;"
                End If

            End If
            If rdbtnparticular.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    query = "SELECT GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, ReceiptTable.CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, "
                    query = query & " format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1, SellerPartyid, ReceiptID, CompanyID"
                    query = query & " FROM ReceiptTable where SellerPartyid = " & Val(cmbpartyid.SelectedValue)
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid, ReceiptID;"
                Else
                    query = "SELECT GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, ReceiptTable.CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, "
                    query = query & " format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1, SellerPartyid, ReceiptID, CompanyID"
                    query = query & " FROM ReceiptTable where CompanyID =" & Val(txtofficeid.Text) & " and SellerPartyid = " & Val(cmbpartyid.SelectedValue)
                    query = query & " ORDER BY CompanyID, CashMemoNumb, CashMemoDate, SellerPartyid, ReceiptID;"

                End If
            End If
            ' Each receipt row keeps its own discount, paid amount and balance. Only the bill
            ' amount is later blanked on repeat receipts.
            VcDataTable = cmn.load_datatable(query)
            If VcDataTable.Rows.Count > 0 Then
                slno = 0

                For INrow1 = 0 To VcDataTable.Rows.Count - 1
                    ReDim Arow1(10)


                    If CInt(txtUsrId.Text) = 1 Then
                        slno = slno + 1
                        Arow1(0) = slno
                        Arow1(1) = db.getcompname(VcDataTable.Rows(INrow1)("CompanyID").ToString)
                        Arow1(2) = db.getPartyName(VcDataTable.Rows(INrow1)("SellerPartyid").ToString, 1)
                        Arow1(3) = VcDataTable.Rows(INrow1)("CashMemoNumb").ToString
                        Arow1(4) = VcDataTable.Rows(INrow1)("CashMemoDate1").ToString
                        Arow1(5) = VcDataTable.Rows(INrow1)("ReceiptDate1").ToString
                        Arow1(6) = VcDataTable.Rows(INrow1)("GrandtotalAmount").ToString
                        Arow1(7) = VcDataTable.Rows(INrow1)("DiscountAmt").ToString
                        Arow1(8) = VcDataTable.Rows(INrow1)("PaidAmount").ToString
                        Arow1(9) = VcDataTable.Rows(INrow1)("BalanceAmount").ToString
                        Detailgrid.Rows.Add(Arow1)
                    Else
                        chkPerm = 0
                        query = "Select YNPermanent from SaleTableMain where CashMemoNumb='" & VcDataTable.Rows(INrow1)("CashMemoNumb").ToString.Replace("'", "''") & "'"
                        chkPerm = Convert.ToBoolean(db.SelectData(query))
                        ' Same permanent-flag gate as the summary loop. It is checked per receipt,
                        ' so a memo with several receipts repeats the lookup once per row.
                        If chkPerm = -1 Then
                            slno = slno + 1
                            Arow1(0) = slno
                            Arow1(1) = db.getcompname(VcDataTable.Rows(INrow1)("CompanyID").ToString)
                            Arow1(2) = db.getPartyName(VcDataTable.Rows(INrow1)("SellerPartyid").ToString, 1)
                            Arow1(3) = VcDataTable.Rows(INrow1)("CashMemoNumb").ToString
                            Arow1(4) = VcDataTable.Rows(INrow1)("CashMemoDate1").ToString
                            Arow1(5) = VcDataTable.Rows(INrow1)("ReceiptDate1").ToString
                            Arow1(6) = VcDataTable.Rows(INrow1)("GrandtotalAmount").ToString
                            Arow1(7) = VcDataTable.Rows(INrow1)("DiscountAmt").ToString
                            Arow1(8) = VcDataTable.Rows(INrow1)("PaidAmount").ToString
                            Arow1(9) = VcDataTable.Rows(INrow1)("BalanceAmount").ToString
                            Detailgrid.Rows.Add(Arow1)

                        End If
                    End If
                Next
                ' This must run before the totals below. It blanks the bill amount on every receipt
                ' after a cash memo's first, so the bill counts once per memo: two receipts of a
                ' 500 bill give "500" and "" and add up to 500, not 1000. Moving this after the
                ' totals would count the bill once per receipt.
                GenerateUniqueData()

                ' Only bill, discount and paid are totalled in detail mode; the balance column
                ' gets no total. The bill sum relies on the blanking just done, so a memo billed
                ' 500 with two receipts adds 500 once.
                tot1 = 0
                totdisc1 = 0
                totdue1 = 0
                totpaid1 = 0
                For i = 0 To Detailgrid.Rows.Count - 1
                    tot1 = tot1 + Val(Detailgrid.Rows(i).Cells(6).Value)
                    totdisc1 = totdisc1 + Val(Detailgrid.Rows(i).Cells(7).Value)
                    totpaid1 = totpaid1 + Val(Detailgrid.Rows(i).Cells(8).Value)
                Next
                ' Detail totals go to their own text boxes, separate from the summary totals,
                ' using the same "00.00" format.
                txtsumbill1.Text = Format(Val(tot1), "00.00")
                txtsumdisc1.Text = Format(Val(totdisc1), "00.00")
                txtsumpaid1.Text = Format(Val(totpaid1), "00.00")
            Else
                MsgBox("No Sale Records found", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Blanks a cell when it equals the cell above, so repeated office, memo and date values show
    ''' once per run, and each memo's bill shows once. This depends on the ORDER BY keeping equal values in adjacent rows. With
    ''' no rows it does nothing.
    ''' </summary>
    Private Sub GenerateUniqueData()
        Dim prevval As String
        Dim j, k, k1, q, i As Integer
        ' Each pass runs only while its grid reports Visible and has rows. btnshow_Click sets the
        ' group boxes' visibility before calling, which decides which grid is processed.
        If Detailgrid.Visible = True AndAlso Detailgrid.Rows.Count > 0 Then
            ' Row 0 always keeps its values; each later row is compared with the last value that
            ' was not blanked, so a run of equal names keeps only its first.
            prevval = Detailgrid.Rows(0).Cells(1).Value
            For k1 = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(k1).Cells(1).Value = prevval Then
                    Detailgrid.Rows(k1).Cells(1).Value = String.Empty
                Else
                    prevval = Detailgrid.Rows(k1).Cells(1).Value
                End If
            Next

            ' Memo numbers are blanked the same way. Because the rows are ordered by company and
            ' then memo, a repeated memo number normally means another receipt of the same memo.
            prevval = Detailgrid.Rows(0).Cells(3).Value
            For k = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(k).Cells(3).Value = prevval Then
                    Detailgrid.Rows(k).Cells(3).Value = String.Empty
                Else
                    prevval = Detailgrid.Rows(k).Cells(3).Value
                End If
            Next
            ' The memo date column is blanked independently of the memo number. Two different
            ' memos on the same date therefore show the date only on the first of them.
            prevval = Detailgrid.Rows(0).Cells(4).Value
            For j = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(j).Cells(4).Value = prevval Then
                    Detailgrid.Rows(j).Cells(4).Value = String.Empty
                Else
                    prevval = Detailgrid.Rows(j).Cells(4).Value
                End If
            Next
            ' Bill amount column, blanked where the memo number was blanked above. That is what
            ' makes the detail bill total count each memo once.
            prevval = Detailgrid.Rows(0).Cells(6).Value
            For q = 1 To Detailgrid.Rows.Count - 1
                ' Tests the memo cell after its own pass has run, so an empty cell here means
                ' "same memo as above". The bill amount on that receipt is then cleared.
                If Detailgrid.Rows(q).Cells(3).Value = String.Empty Then
                    Detailgrid.Rows(q).Cells(6).Value = String.Empty
                Else
                    prevval = Detailgrid.Rows(q).Cells(6).Value
                End If
            Next
        End If
        ' Summary rows are already one per memo, so only the company column needs blanking here.
        If SummaryGrid.Visible = True AndAlso SummaryGrid.Rows.Count > 0 Then
            prevval = SummaryGrid.Rows(0).Cells(1).Value
            For i = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(i).Cells(1).Value = prevval Then
                    SummaryGrid.Rows(i).Cells(1).Value = String.Empty
                Else
                    prevval = SummaryGrid.Rows(i).Cells(1).Value
                End If
            Next
        End If


    End Sub
End Class
