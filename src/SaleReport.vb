' Sale report form that lists sales either as one row per cash memo (summary) or as one row per
' item line (detail), filtered by date range, party or memo, and creating login. The caller sets
' PassedText and PassedcompText before showing the form; these fill txtUsrId and txtofficeid. Load
' then uses them to check permission, fill the filter combos and reset the controls through
' btncancel_Click. btnshow_Click checks permission again, builds one Access-style SQL string (#
' date literals, format()) from the radio and combo state, loads it through cmn.load_datatable and
' fills the visible grid. GenerateUniqueData then blanks repeated group values. User id 1 sees
' every office and login, while any other user is limited to the office in txtofficeid and to rows
' with YNPermanent = -1.
Imports VB = Microsoft.VisualBasic
Public Class SaleReport
    ''' <summary>
    ''' cmn.load_datatable takes a SQL string and returns the DataTable that each combo and grid on
    ''' this form is filled from.
    ''' </summary>
    Dim cmn As New clsComn
    ''' <summary>
    ''' db supplies the permission and module lookups, plus the company, product and VAT name
    ''' lookups used while grid rows are built.
    ''' </summary>
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Moduleid is resolved once in Load and reused by the permission check in btnshow_Click, so
    ''' Load must have run before Show is clicked.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0
    ''' <summary>
    ''' REPName is the key for the module lookup in Load.
    ''' </summary>
    Dim REPName As String = ""

    ''' <summary>
    ''' Adds the 512 bit to the window class style. This property is read when the window handle is
    ''' created, so the style applies from the form's first display.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or 512
            Return cp
        End Get
    End Property


    Private _passedText As String
    ''' <summary>
    ''' The setter copies the value into txtUsrId, which every later user-id check reads with CInt
    ''' or Val. Setting it after Load has run does not repeat the permission check or refill the
    ''' combos.
    ''' </summary>
    Property PassedText As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
    End Property
    Private _PassedCompText As String
    ''' <summary>
    ''' Copies the office id into txtofficeid, which the queries for non-admin users filter on.
    ''' </summary>
    Property PassedcompText As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    ''' <summary>
    ''' Reduces any value to the number Val reads from its leading characters, so only a number
    ''' reaches the SQL text. For example, "12abc" gives "12", and "" or Nothing gives "0". Every id
    ''' placed into a query here goes through this function.
    ''' </summary>
    Private Function SqlId(ByVal value As Object) As String
        Return CStr(Val(CStr(value)))
    End Function
    Private Sub SaleReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Sale Reports"
        ' The module id comes from the report type looked up by the name "Sale Reports"; both
        ' lookups are db helpers.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' CInt throws if txtUsrId is empty or not numeric, so PassedText must be set before the
        ' form loads. Only a result of -1 from GetPermission opens the report.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loadcombo()
            ' Called after loadcombo so the newly bound combos are reset to "All" and blank, and
            ' both grids start hidden and empty.
            btncancel_Click(Nothing, e)
            ' Any user other than 1 loses the user-choice group box and is fixed to "all users".
            ' For these users, loadcombo has already limited the login list to their own login.
            If Val(txtUsrId.Text) <> 1 Then
                GroupBox5.Visible = False
                rdbtnallusers.Checked = True
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' Without permission, the form closes and control returns to MainFrm.
            btnclose_Click(Nothing, e)
        End If
    End Sub
    ''' <summary>
    ''' Fills the party, cash memo and user combos. User 1 gets unfiltered lists; every other user
    ''' gets lists limited to txtofficeid and to their own login.
    ''' </summary>
    Private Sub loadcombo()
        Dim str As String

        If CInt(txtUsrId.Text) = 1 Then
            ' Only parties that have rows in ReceiptTable are offered. DISTINCT keeps one entry
            ' per party even when a party has many receipts.
            str = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            str = str + " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            str = str + " order by PartyName, ReceiptTable.SellerPartyid;"
            Dim dt As DataTable = cmn.load_datatable(str)
            cmbwholesaleid.DataSource = dt
            cmbwholesaleid.DisplayMember = "PartyName"
            cmbwholesaleid.ValueMember = "SellerPartyid"
            ' "All" is not a row of the bound list. btnshow_Click treats this exact text as
            ' meaning no party filter, so the spelling must match there.
            cmbwholesaleid.Text = "All"

            str = "SELECT distinct SaleID, CashMemoNumb "
            str = str + " FROM SaleTableMain "
            str = str + " order by CashMemoNumb, SaleID;"
            Dim dt1 As DataTable = cmn.load_datatable(str)
            cmbcashmemoid.DataSource = dt1
            cmbcashmemoid.DisplayMember = "CashMemoNumb"
            cmbcashmemoid.ValueMember = "SaleID"
            ' An empty memo text means no memo filter in btnshow_Click.
            cmbcashmemoid.Text = ""

            Dim dt2 As DataTable = cmn.load_datatable("Select Loginid, LoginName from Logintbl order by Loginname")
            cmbuserid.DataSource = dt2
            cmbuserid.DisplayMember = "LoginName"
            cmbuserid.ValueMember = "Loginid"
        Else
            str = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            str = str + " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            str = str + " Where ReceiptTable.CompanyID=" + SqlId(txtofficeid.Text)
            str = str + " order by PartyName, ReceiptTable.SellerPartyid;"
            Dim dt As DataTable = cmn.load_datatable(str)
            cmbwholesaleid.DataSource = dt
            cmbwholesaleid.DisplayMember = "PartyName"
            cmbwholesaleid.ValueMember = "SellerPartyid"
            cmbwholesaleid.Text = "All"

            ' The join to SaleTableDetail lets the office and YNPermanent be tested. DISTINCT
            ' collapses the repeat rows the join produces, one per item line, back to one entry
            ' per memo.
            str = "SELECT distinct SaleTableMain.SaleID, CashMemoNumb "
            str = str + " FROM SaleTableMain inner join SaleTableDetail on SaleTableDetail.SaleID= SaleTableMain.SaleID"
            str = str + " Where SaleTableMain.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1"
            str = str + " order by CashMemoNumb, SaleTableMain.SaleID;"
            Dim dt1 As DataTable = cmn.load_datatable(str)
            cmbcashmemoid.DataSource = dt1
            cmbcashmemoid.DisplayMember = "CashMemoNumb"
            cmbcashmemoid.ValueMember = "SaleID"
            cmbcashmemoid.Text = ""

            ' Non-admin users get only their own login in the list, so the particular-user filter
            ' can only select themselves.
            Dim dt2 As DataTable = cmn.load_datatable("Select Loginid, LoginName from Logintbl Where LoginID =" + SqlId(txtUsrId.Text) + " order by Loginname")
            cmbuserid.DataSource = dt2
            cmbuserid.DisplayMember = "LoginName"
            cmbuserid.ValueMember = "Loginid"
        End If
    End Sub
    ''' <summary>
    ''' Passes the user and office ids back to MainFrm so it continues with the same values. The
    ''' statements after Close still run in this handler.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    ''' <summary>
    ''' This handler only shows the party and memo combos; they are hidden again only by
    ''' rdbtnall_CheckedChanged or btncancel_Click.
    ''' </summary>
    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnparticular.Checked = True Then
            cmbwholesaleid.Visible = True
            Label3.Visible = True
            cmbcashmemoid.Visible = True
        End If
    End Sub
    Private Sub rdbtnall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnall.CheckedChanged
        If rdbtnall.Checked = True Then
            cmbwholesaleid.Visible = False
            Label3.Visible = False
            cmbcashmemoid.Visible = False
        End If
    End Sub
    Private Sub rdbtnallusers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnallusers.CheckedChanged
        If rdbtnallusers.Checked = True Then
            Label4.Visible = False
            cmbuserid.Visible = False
        End If
    End Sub
    Private Sub rdbtnparticularuser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticularuser.CheckedChanged
        If rdbtnparticularuser.Checked = True Then
            Label4.Visible = True
            cmbuserid.Visible = True
            cmbuserid.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns every filter to summary, all parties and all users, and hides and clears both grids.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Label3.Visible = False
        cmbwholesaleid.Visible = False
        Label4.Visible = False
        cmbuserid.Visible = False


        ' Setting these radios raises CheckedChanged only for those that were not already checked.
        rdbtnsummary.Checked = True
        rdbtnall.Checked = True
        rdbtnallusers.Checked = True
        SummaryGrid.Rows.Clear()
        SummaryGroupbox.Visible = False

        DetailGroupBox.Visible = False
        Detailgrid.Rows.Clear()
        ' The handlers are called directly because a radio that was already checked raises no
        ' event, and the party and memo combos and user labels must be hidden in either case.
        rdbtnallusers_CheckedChanged(Nothing, e)
        rdbtnall_CheckedChanged(Nothing, e)

        ' Restores the "All" and blank sentinel texts that btnshow_Click tests.
        cmbwholesaleid.Text = "All"
        cmbcashmemoid.Text = ""

    End Sub
    ''' <summary>
    ''' Chooses one query for each combination of mode (summary or detail), party scope (all or
    ''' one), user scope (all or one) and caller (user 1 or office-limited). It then fills the
    ''' matching grid and totals.
    ''' </summary>
    Private Sub btnshow_Click(sender As System.Object, e As System.EventArgs) Handles btnshow.Click
        ' Permission is checked again on every click, using the Moduleid resolved in Load.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            ' Stops only when neither scope radio and neither mode radio is checked.
            If Not (rdbtnall.Checked = True Or rdbtnparticular.Checked = True Or rdbtndetail.Checked = True Or rdbtnsummary.Checked = True) Then
                MsgBox("Selection has not been made", MsgBoxStyle.Information)
                Exit Sub
            End If
            If (rdbtnparticular.Checked = True And cmbwholesaleid.Text = "") Then
                MsgBox("Select Party", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A user must be chosen only when the particular-user radio is on.
            If (rdbtnparticular.Checked = True Or rdbtnall.Checked = True) And (rdbtnparticularuser.Checked = True And cmbuserid.Text = "") Then
                MsgBox("Select user", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The picker text is read as dd/MM/yyyy and rearranged to MM/dd/yyyy for # date
            ' literals; for example, 07/02/ plus the year becomes 02/07/ plus the year. Substring
            ' throws if the text is shorter than ten characters, so the pickers must produce this
            ' layout.
            Dim DateF = dtfromdate.Text.Substring(3, 2) & "/" & dtfromdate.Text.Substring(0, 2) & "/" & dtfromdate.Text.Substring(6, 4)
            Dim DateT = dttodate.Text.Substring(3, 2) & "/" & dttodate.Text.Substring(0, 2) & "/" & dttodate.Text.Substring(6, 4)
            Dim str As String
            Dim dt As DataTable
            ' Summary mode gives one grid row per sale.
            If rdbtnsummary.Checked = True Then
                DetailGroupBox.Visible = False
                Detailgrid.Rows.Clear()
                SummaryGroupbox.Visible = True
                SummaryGrid.Rows.Clear()
                ' Each of the four If blocks below handles one party/user combination. As long as
                ' each group has a radio checked, exactly one block sets str and the others leave
                ' it alone.
                If rdbtnall.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        ' This admin query joins only the party master, so each sale gives one
                        ' row. The date range includes both end dates.
                        str = "SELECT SaleTableMain.SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        + " FROM SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID" _
                        + " WHERE CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#"
                        str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                    Else
                        ' This office-limited query joins the detail table to test its CompanyID
                        ' and YNPermanent. DISTINCT folds the one-row-per-item result back to one
                        ' row per sale. The raw CashMemoDate is also selected because the ORDER BY
                        ' uses it under DISTINCT.
                        str = "SELECT DISTINCT SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        & " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#)"
                        str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                    End If
                End If
                If rdbtnall.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        ' Adds a CreatedBy filter using the id of the chosen login from
                        ' cmbuserid.SelectedValue.
                        str = "SELECT SaleTableMain.SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        + " FROM SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID" _
                        + " Where (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#) and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                    Else
                        str = "SELECT DISTINCT SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        & " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " Where SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#) and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                    End If
                End If
                If rdbtnparticular.Checked = True And rdbtnallusers.Checked = True Then
                    ' For a single party, the date range is not applied; the party and memo combos
                    ' alone decide the WHERE clause.
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT SaleTableMain.SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        + " FROM SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID"

                        ' Party "All" with no memo appends no WHERE clause, so every sale is
                        ' returned. Party "All" with a memo chosen matches no branch and also
                        ' appends nothing.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            ' When a memo is chosen, its SaleID alone selects the row, and the
                            ' party id is not tested.
                            str = str + " WHERE SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue)
                        End If

                    Else
                        str = "SELECT DISTINCT SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                        ' With party "All", only the office and YNPermanent are tested, whether or not a memo is
                        ' chosen.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Or (cmbwholesaleid.Text = "All" And cmbcashmemoid.Text <> "") Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 "
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue)
                        End If
                    End If
                    ' The ORDER BY is added after whichever WHERE clause was chosen, for both the
                    ' admin string and the office-limited string.
                    str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                End If
                If rdbtnparticular.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT SaleTableMain.SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount" _
                        + " FROM SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID"
                        ' Uses the same three cases as above, each with a CreatedBy filter. Party
                        ' "All" with a memo chosen matches none of them, so the query has no WHERE
                        ' clause at all.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str + " Where CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        End If

                    Else
                        ' This variant also selects SaleTableDetail.CompanyID, so DISTINCT gives
                        ' one row per sale and company pair.
                        str = "SELECT DISTINCT SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        + " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount, SaleTableDetail.CompanyID" _
                        + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str + " Where SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        End If
                    End If
                    str = str + " ORDER BY SaleTableMain.SaleID, CashMemoNumb, CashMemoDate, PartyName;"
                End If

                ' The loop below reads columns by name, so every summary query must return these
                ' names, including the CashMemoDate1 alias.
                dt = cmn.load_datatable(str)
                If dt.Rows.Count > 0 Then
                    Dim Balamtt As Double = 0
                    Dim Totamtt As Double = 0
                    Dim Paidamtt As Double = 0
                    Dim Totvatamtt As Double = 0
                    ' slno is kept as a string and increased through CDbl, which gives serial
                    ' numbers 1, 2, 3 in display order.
                    Dim slno As String = CStr(0)
                    For k As Integer = 0 To dt.Rows.Count - 1
                        slno = CDbl(slno) + 1
                        ' For each row, the company name comes from a separate query on
                        ' SaleTableDetail for this SaleID. Its result goes through CInt and then
                        ' db.getcompname. Amounts pass through Val and are shown with two
                        ' decimals.
                        Dim row As String() = New String() {slno, db.getcompname(CInt(db.SelectData("Select CompanyID from SaleTableDetail where SaleID=" + SqlId(dt.Rows(k)("SaleID").ToString)))), dt.Rows(k)("PartyName").ToString, dt.Rows(k)("CashMemoNumb").ToString, dt.Rows(k)("CashMemoDate1").ToString _
                         , Format(Val(dt.Rows(k)("TotalSaleAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("DiscountAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("OfferDiscountAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("BillVatAmount").ToString), "0.00") _
                         , Format(Val(dt.Rows(k)("GrandtotalAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("PaidAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("BalanceAmount").ToString), "0.00")}
                        ' The running totals use Val on the raw column text, so an empty amount
                        ' adds 0. For example, grand totals of 100.5 and 20 show as 120.50.
                        Totvatamtt = Totvatamtt + Val(dt.Rows(k)("BillVatAmount").ToString)
                        Totamtt = Totamtt + Val(dt.Rows(k)("GrandtotalAmount").ToString)
                        Paidamtt = Paidamtt + Val(dt.Rows(k)("PaidAmount").ToString)
                        Balamtt = Balamtt + Val(dt.Rows(k)("BalanceAmount").ToString)
                        SummaryGrid.Rows.Add(row)
                    Next
                    ' Runs only when rows exist, because GenerateUniqueData reads row 0 of the
                    ' visible grid.
                    GenerateUniqueData()

                    txttotamt.Text = Format(Val(Totamtt), "0.00")
                    txtpaidamt.Text = Format(Val(Paidamtt), "0.00")
                    txtbalamt.Text = Format(Val(Balamtt), "0.00")
                    txttotvatamt.Text = Format(Val(Totvatamtt), "0.00")
                Else
                    ' A run with no results still resets the totals, so figures from an earlier
                    ' run do not remain.
                    txttotamt.Text = Format(0, "0.00")
                    txtpaidamt.Text = Format(0, "0.00")
                    txtbalamt.Text = Format(0, "0.00")
                    txttotvatamt.Text = Format(0, "0.00")
                    MsgBox("No Sale Records Found")
                End If
            End If

            ' Detail mode gives one grid row per item line.
            If rdbtndetail.Checked = True Then
                If Not (rdbtnall.Checked = True Or rdbtnparticular.Checked = True) Then
                    MsgBox("For Detail Show Either selction has to be made", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Switches the visible group box before filling, which decides which grid
                ' GenerateUniqueData will process.
                DetailGroupBox.Visible = True
                Detailgrid.Rows.Clear()
                SummaryGroupbox.Visible = False
                SummaryGrid.Rows.Clear()

                ' Detail queries always join SaleTableDetail and return one row per item, with
                ' SLno, so they use no DISTINCT. The group, product, product company, item and VAT
                ' ids are turned into names later through db.
                If rdbtnall.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " WHERE CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#"
                        ' Rows are ordered by memo, then date, then SLno, so each memo's lines
                        ' appear together and in line order.
                        str = str + " ORDER BY CashMemoNumb, CashMemoDate,SLno , PartyName;"
                    Else
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#)"
                        str = str + " ORDER BY CashMemoNumb, CashMemoDate,SLno , PartyName;"
                    End If
                End If
                If rdbtnall.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " Where (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#) and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ' Rows are ordered by CompanyID first so one company's rows sit together,
                        ' which lets GenerateUniqueData blank repeated names in column 0.
                        str = str + " ORDER BY SaleTableDetail.CompanyID, CashMemoNumb, CashMemoDate,SLno , PartyName;"
                    Else
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID" _
                        + " Where SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and (CashMemoDate >=#" & DateF & "# and CashMemoDate <=#" & DateT & "#) and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        str = str + " ORDER BY SaleTableDetail.CompanyID, CashMemoNumb, CashMemoDate,SLno , PartyName;"
                    End If
                End If
                If rdbtnparticular.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"

                        ' Uses the same party and memo cases as the summary: party "All" appends
                        ' no WHERE clause, and a chosen memo's SaleID replaces the party filter.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue)
                        End If

                    Else
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Or (cmbwholesaleid.Text = "All" And cmbcashmemoid.Text <> "") Then
                            ' As in the summary, the office and YNPermanent are the only tests
                            ' whether or not a memo is chosen.
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1"
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue)
                        End If
                    End If
                    str = str + " ORDER BY SaleTableDetail.CompanyID, CashMemoNumb, CashMemoDate,SLno , PartyName;"
                End If
                If rdbtnparticular.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            ' Unlike the summary admin branch, this one still filters by CreatedBy
                            ' when party is "All" and no memo is chosen.
                            str = str + " Where CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        End If

                    Else
                        str = "SELECT CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, PartyName, SLno, GroupID, ProductID, "
                        str = str + " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, SaleTableDetail.CompanyID" _
                             + " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) "
                        str = str + " INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str + " Where SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SellerPartyID=" + SqlId(cmbwholesaleid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str + " WHERE SaleTableDetail.CompanyID=" + SqlId(txtofficeid.Text) + " and YNPermanent =-1 and SaleTableMain.SaleID=" + SqlId(cmbcashmemoid.SelectedValue) + " and CreatedBy =" & SqlId(cmbuserid.SelectedValue)
                        End If
                    End If
                    str = str + " ORDER BY SaleTableDetail.CompanyID, CashMemoNumb, CashMemoDate,SLno , PartyName;"
                End If

                ' The loop below reads columns by name, so every detail query must return
                ' CompanyID, CashMemoDate1 and the id columns.
                dt = cmn.load_datatable(str)
                If dt.Rows.Count > 0 Then
                    Dim unitamtt As Double = 0
                    For k As Integer = 0 To dt.Rows.Count - 1
                        ' Each row calls db for the company name, the product name built from four
                        ' ids, and the VAT percent. YNVat text becomes Yes or No through CBool,
                        ' which accepts "True"/"False" as well as numeric text such as "-1" and
                        ' "0".
                        Dim row As String() = New String() {db.getcompname(dt.Rows(k)("CompanyID").ToString), dt.Rows(k)("PartyName").ToString, dt.Rows(k)("CashMemoNumb").ToString, dt.Rows(k)("CashMemoDate1").ToString, dt.Rows(k)("SLno").ToString, db.getProductName(dt.Rows(k)("GroupID").ToString, dt.Rows(k)("ProductCompanyID").ToString, dt.Rows(k)("ProductID").ToString, dt.Rows(k)("ProductItemID").ToString), dt.Rows(k)("Quantity").ToString, Format(Val(dt.Rows(k)("UnitPrice").ToString), "0.00"), IIf(CBool(dt.Rows(k)("YNVat").ToString) = True, "Yes", "No"), db.getvatperc(dt.Rows(k)("VATID").ToString), Format(Val(dt.Rows(k)("VatAmount").ToString), "0.00"), Format(Val(dt.Rows(k)("TotalSalePrice").ToString), "0.00")}
                        ' In detail mode only TotalSalePrice is totalled; for example, lines of 50
                        ' and 25.25 give 75.25.
                        unitamtt = unitamtt + Val(dt.Rows(k)("TotalSalePrice").ToString)
                        Detailgrid.Rows.Add(row)
                    Next
                    txtunittotal.Text = Format(Val(unitamtt), "0.00")
                    ' Called after the total is set, and only when rows exist, so row 0 is
                    ' present.
                    GenerateUniqueData()

                Else
                    ' Clears the previous total when nothing matches.
                    txtunittotal.Text = Format(0, "0.00")
                    MsgBox("No Sale Records Found")
                End If
            End If

        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub
    ''' <summary>
    ''' Blanks a cell when it equals the last value in that column that differed from the one before
    ''' it, so each company, party, memo or date shows only at the start of its run. cellname
    ''' changes only on a change of value, so in a run such as A, A, A, B the result is A, "", "",
    ''' B.
    ''' </summary>
    Private Sub GenerateUniqueData()
        Dim cellname As String
        ' Visible reads False while the grid's group box is hidden, so only the grid that
        ' btnshow_Click showed is processed. Rows(0) needs at least one row, which both callers
        ' ensure.
        If (Detailgrid.Visible = True) Then
            ' In the detail row layout, Cells(0) is the company name, Cells(2) the memo number and
            ' Cells(3) the date.
            cellname = Detailgrid.Rows(0).Cells(0).Value

            For i As Integer = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(i).Cells(0).Value = cellname Then
                    Detailgrid.Rows(i).Cells(0).Value = String.Empty
                Else
                    cellname = Detailgrid.Rows(i).Cells(0).Value
                End If
            Next

            ' Each column is compared on its own, so a memo number equal to the last shown one is
            ' blanked even when the company cell in the same row changed.
            cellname = Detailgrid.Rows(0).Cells(2).Value
            For i As Integer = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(i).Cells(2).Value = cellname Then
                    Detailgrid.Rows(i).Cells(2).Value = String.Empty
                Else
                    cellname = Detailgrid.Rows(i).Cells(2).Value
                End If
            Next

            cellname = Detailgrid.Rows(0).Cells(3).Value
            For i As Integer = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(i).Cells(3).Value = cellname Then
                    Detailgrid.Rows(i).Cells(3).Value = String.Empty
                Else
                    cellname = Detailgrid.Rows(i).Cells(3).Value
                End If
            Next
        End If
        ' In the summary layout, Cells(1) is the company, Cells(2) the party and Cells(3) the memo
        ' number. The serial number in Cells(0) is never blanked.
        If (SummaryGrid.Visible = True) Then
            cellname = SummaryGrid.Rows(0).Cells(1).Value
            For i As Integer = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(i).Cells(1).Value = cellname Then
                    SummaryGrid.Rows(i).Cells(1).Value = String.Empty
                Else
                    cellname = SummaryGrid.Rows(i).Cells(1).Value
                End If
            Next

            ' Party names repeat whenever the same party has consecutive sales in SaleID order,
            ' and each repeat after the first is blanked.
            cellname = SummaryGrid.Rows(0).Cells(2).Value
            For i As Integer = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(i).Cells(2).Value = cellname Then
                    SummaryGrid.Rows(i).Cells(2).Value = String.Empty
                Else
                    cellname = SummaryGrid.Rows(i).Cells(2).Value
                End If
            Next

            cellname = SummaryGrid.Rows(0).Cells(3).Value
            For i As Integer = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(i).Cells(3).Value = cellname Then
                    SummaryGrid.Rows(i).Cells(3).Value = String.Empty
                Else
                    cellname = SummaryGrid.Rows(i).Cells(3).Value
                End If
            Next
        End If

    End Sub
End Class
