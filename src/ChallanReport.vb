''' <summary>
''' Lists challans between two dates, either as a summary grid with one row per challan and totals,
''' or as a detail grid with one row per line item. The caller first sets PassedText and
''' PassedcompText, which are copied into txtUsrId and txtofficeid, and every permission check and
''' query reads those two text boxes. Load checks permission, fills the party, challan and user
''' combo boxes, and resets the screen through btncancel_Click. btnshow_Click builds one SQL string
''' from the radio buttons and combo texts, fills the chosen grid, and ends with GenerateUniqueData,
''' which blanks repeated values. User id 1 gets rows for every company, while any other user is
''' limited to the office id and to challans with YNPermanent = -1.
''' </summary>
Public Class ChallanReport

    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Set once in Load from the report name in REPName. The permission check in btnshow_Click
    ''' reuses it, and Load always runs before any button can be clicked.
    ''' </summary>
    Private Moduleid As Integer = 0
    Private dblclick As Integer = 0
    Private REPName As String = ""

    ''' <summary>
    ''' Backing fields for the two passed-in properties. The setters also copy the values into
    ''' txtofficeid and txtUsrId, and the rest of the form reads those text boxes, not these fields.
    ''' </summary>
    Private _PassedCompText As String
    Private _passedText As String

    ''' <summary>
    ''' Adds the &amp;H200 bit to the window class style of the base parameters using Or, so every
    ''' style bit the base form already set is kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim ChPm As CreateParams = MyBase.CreateParams
            ChPm.ClassStyle = ChPm.ClassStyle Or &H200
            Return ChPm
        End Get
    End Property

    ''' <summary>
    ''' Holds the logged-in user id. Load, loadcombo and btnshow_Click read it back through
    ''' txtUsrId, several times with CInt, so it must be set to integer text before the form is
    ''' shown. The value 1 selects the unrestricted branches.
    ''' </summary>
    Public Property PassedText As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
    End Property

    ''' <summary>
    ''' Holds the office id. The non-admin queries splice it straight into CompanyID comparisons, so
    ''' it must be numeric text. The setter mirrors it into txtofficeid.
    ''' </summary>
    Public Property PassedcompText As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    ''' <summary>
    ''' Runs once when the form opens. It sets the caption, resolves Moduleid from the report name,
    ''' and then either prepares the filters or leaves through btnclose_Click when the permission
    ''' check does not return -1.
    ''' </summary>
    Private Sub ChallanReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Challan Reports"
        ' Moduleid has to be known before the GetPermission call below, and btnshow_Click repeats
        ' that same check with it.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))


        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            loadcombo()
            ' Calls the Cancel handler directly to put the radio buttons, grids and combo texts
            ' into their starting state. It runs after loadcombo, so the All and empty texts are
            ' written after the data sources are bound and are not replaced by the binding.
            btncancel_Click(Nothing, e)
            ' Users other than 1 lose the user-choice group and are fixed to All users. loadcombo
            ' has already limited their login list to their own id.
            If Val(txtUsrId.Text) <> 1 Then
                GroupBox5.Visible = False
                rdbtnallusers.Checked = True
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Binds three combo boxes: parties that appear in ReceiptTable, challan numbers, and logins.
    ''' User 1 gets every row. Any other user gets only parties and challans for the office in
    ''' txtofficeid, and only their own login. Their challans also need YNPermanent = -1 and at
    ''' least one detail row, because of the inner join.
    ''' </summary>
    Private Sub loadcombo()
        Dim str As String

        If CInt(txtUsrId.Text) = 1 Then
            str = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            str = str + " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            str = str + " order by PartyName, ReceiptTable.SellerPartyid;"
            Dim dt As DataTable = cmn.load_datatable(str)
            cmbwholesaleid.DataSource = dt
            cmbwholesaleid.DisplayMember = "PartyName"
            cmbwholesaleid.ValueMember = "SellerPartyid"
            ' btnshow_Click treats the exact text All as no party filter. Any other text means the
            ' party in SelectedValue.
            cmbwholesaleid.Text = "All"

            str = "SELECT distinct ChallanID, ChallanNumb "
            str = str + " FROM ChallanTableMain "
            str = str + " order by ChallanNumb, ChallanID;"
            Dim dts As DataTable = cmn.load_datatable(str)
            cmbcashmemoid.DataSource = dts
            cmbcashmemoid.DisplayMember = "ChallanNumb"
            cmbcashmemoid.ValueMember = "ChallanID"
            ' An empty challan text means no single challan was picked, and btnshow_Click tests
            ' for the empty string to decide that.
            cmbcashmemoid.Text = ""

            Dim dtu As DataTable = cmn.load_datatable("Select Loginid, LoginName from Logintbl order by Loginname")
            cmbuserid.DataSource = dtu
            cmbuserid.DisplayMember = "LoginName"
            cmbuserid.ValueMember = "Loginid"
        Else
            str = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            str = str + " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            str = str + " Where ReceiptTable.CompanyID=" & txtofficeid.Text
            str = str + " order by PartyName, ReceiptTable.SellerPartyid;"
            Dim dt As DataTable = cmn.load_datatable(str)
            cmbwholesaleid.DataSource = dt
            cmbwholesaleid.DisplayMember = "PartyName"
            cmbwholesaleid.ValueMember = "SellerPartyid"
            cmbwholesaleid.Text = "All"

            ' DISTINCT is needed because the join with ChallanTableDetail returns one row per
            ' detail line, which would otherwise repeat each challan number.
            str = "SELECT distinct ChallanTableMain.ChallanID, ChallanNumb "
            str = str + " FROM ChallanTableMain inner join ChallanTableDetail on ChallanTableDetail.ChallanID= ChallanTableMain.ChallanID"
            str = str + " Where ChallanTableMain.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1"
            str = str + " order by ChallanNumb, ChallanTableMain.ChallanID;"
            Dim dts As DataTable = cmn.load_datatable(str)
            cmbcashmemoid.DataSource = dts
            cmbcashmemoid.DisplayMember = "ChallanNumb"
            cmbcashmemoid.ValueMember = "ChallanID"
            cmbcashmemoid.Text = ""

            ' For a non-admin user the login list has only the row whose Loginid matches txtUsrId,
            ' so a chosen user can only be that same user.
            Dim dtu As DataTable = cmn.load_datatable("Select Loginid, LoginName from Logintbl Where LoginID =" & txtUsrId.Text & " order by Loginname")
            cmbuserid.DataSource = dtu
            cmbuserid.DisplayMember = "LoginName"
            cmbuserid.ValueMember = "Loginid"
        End If
    End Sub

    ''' <summary>
    ''' Closes this form, hands the user id and office id back to MainFrm, and shows it. Load and
    ''' btnshow_Click also call this when the permission check fails, so refusing access returns to
    ''' MainFrm with the same ids.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Acts only on the checked side. Showing the party and challan filters happens here, and
    ''' hiding them happens in rdbtnall_CheckedChanged when that button becomes checked.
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

    ''' <summary>
    ''' Hides the user combo when All users is chosen. btnshow_Click then adds no CreatedBy
    ''' condition.
    ''' </summary>
    Private Sub rdbtnallusers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnallusers.CheckedChanged
        If rdbtnallusers.Checked = True Then
            Label4.Visible = False
            cmbuserid.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the user combo and gives it focus. While this button is checked, the combo's
    ''' SelectedValue becomes the CreatedBy filter in every query.
    ''' </summary>
    Private Sub rdbtnparticularuser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticularuser.CheckedChanged
        If rdbtnparticularuser.Checked = True Then
            Label4.Visible = True
            cmbuserid.Visible = True
            cmbuserid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to Summary, All parties and All users, empties both grids, and hides both
    ''' result group boxes. Load also calls it, with a null sender.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Label3.Visible = False
        cmbwholesaleid.Visible = False
        Label4.Visible = False
        cmbuserid.Visible = False
        rdbtnsummary.Checked = True
        rdbtnall.Checked = True
        rdbtnallusers.Checked = True
        SummaryGrid.Rows.Clear()
        SummaryGroupbox.Visible = False
        DetailGroupBox.Visible = False
        Detailgrid.Rows.Clear()
        ' Setting Checked to a value it already holds raises no CheckedChanged event, so both
        ' handlers are called directly to hide the combos and labels. rdbtnall_CheckedChanged also
        ' hides cmbcashmemoid, which the lines above leave visible.
        rdbtnallusers_CheckedChanged(Nothing, e)
        rdbtnall_CheckedChanged(Nothing, e)
        ' Restores the two filter texts that btnshow_Click reads as no party and no challan.
        cmbwholesaleid.Text = "All"
        cmbcashmemoid.Text = ""
    End Sub

    ''' <summary>
    ''' Builds one query from three choices and the admin test on txtUsrId, runs it, and fills the
    ''' matching grid with formatted values and a total. The choices are Summary or Detail, All
    ''' parties or one party, and All users or one user. For user 1 the queries cover every company.
    ''' For other users they add the office id and YNPermanent = -1 through ChallanTableDetail. Only
    ''' the All-parties queries filter ChallanDate between the two pickers, with both ends included;
    ''' the one-party queries have no date condition.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim stdate As String
        Dim endate As String
        Dim dt As DataTable
        Dim totpdamt, totbamt, totgamt, totvatamt As Double
        Dim unittotal As Double
        Dim autoid As String

        ' Permission is checked again on every click, using the Moduleid that Load resolved.
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Stops only when none of the four options is checked.
            If rdbtnall.Checked = False And rdbtnparticular.Checked = False And rdbtndetail.Checked = False And rdbtnsummary.Checked = False Then
                MsgBox("Selection has not been made", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A one-party report needs some text in the party box. All counts as text, so it
            ' passes here and is read later as no party filter.
            If rdbtnparticular.Checked = True And cmbwholesaleid.Text = "" Then
                MsgBox("Select Party", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A chosen user needs text in the user box, because its SelectedValue is spliced into
            ' the CreatedBy condition.
            If (rdbtnparticular.Checked = True Or rdbtnall.Checked = True) And rdbtnparticularuser.Checked = True And cmbuserid.Text = "" Then
                MsgBox("Select user", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Rebuilds the picker text, read as day in characters 0-1, month in 3-4 and year in
            ' 6-9, into month/day/year for the #...# date literals. A text of DD/MM/YYYY becomes
            ' MM/DD/YYYY. A picker showing any other layout shifts these Substring offsets.
            stdate = dtfromdate.Text.Substring(3, 2) & "/" & dtfromdate.Text.Substring(0, 2) & "/" & dtfromdate.Text.Substring(6, 4)
            endate = dttodate.Text.Substring(3, 2) & "/" & dttodate.Text.Substring(0, 2) & "/" & dttodate.Text.Substring(6, 4)

            ' GenerateUniqueData later picks the grid to process by its Visible value, so the two
            ' result group boxes are switched here before any rows are added.
            If rdbtnsummary.Checked = True Then
                DetailGroupBox.Visible = False
                Detailgrid.Rows.Clear()
                SummaryGroupbox.Visible = True
                SummaryGrid.Rows.Clear()

                ' These four If blocks never overlap, because exactly one party option and one
                ' user option are checked. Each one assigns str.
                If rdbtnall.Checked = True And rdbtnallusers.Checked = True Then
                    ' The user-1 query reads ChallanTableMain alone, so each challan appears once
                    ' without DISTINCT. The other branch must join ChallanTableDetail to reach
                    ' CompanyID, and DISTINCT collapses its per-line rows.
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanTableMain.ChallanID, ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID"
                        str = str & " WHERE ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#"
                        str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"
                    Else

                        str = "SELECT DISTINCT ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                            & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#)"
                        str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"
                    End If
                End If

                ' CreatedBy is compared with the selected login id, so only challans entered by
                ' that user remain.
                If rdbtnall.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT DISTINCT ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID"
                        str = str & " Where (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#) and CreatedBy =" & cmbuserid.SelectedValue
                        str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"
                    Else
                        str = "SELECT DISTINCT ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                            & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " Where ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                            & " and (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#)" _
                            & " and CreatedBy =" & cmbuserid.SelectedValue
                        str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"
                    End If
                End If

                If rdbtnparticular.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        ' Unlike the All-parties query for user 1, this one joins
                        ' ChallanTableDetail with no DISTINCT. A challan with three detail lines
                        ' therefore comes back as three rows.
                        str = "SELECT ChallanTableMain.ChallanID, ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        ' The three cases depend on the combo texts. All with no challan adds no
                        ' WHERE, so every challan of every company is listed. A party with no
                        ' challan filters by SellerPartyID, and a party with a challan filters by
                        ' that ChallanID alone. All with a challan matches none of the cases and
                        ' also adds no WHERE.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue
                        End If
                    Else
                        str = "SELECT DISTINCT ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                           & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        ' And binds tighter than Or, so this reads as (All with no challan) or
                        ' (All with a challan). In both cases only the office and YNPermanent
                        ' conditions apply, and a picked challan is not used.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Or cmbwholesaleid.Text = "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1 "
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue
                        End If
                    End If
                    ' The ORDER BY is appended after whichever WHERE was chosen, including none.
                    str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"

                End If

                If rdbtnparticular.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanTableMain.ChallanID, ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                        & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount"
                        str = str & " FROM ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID"
                        ' These are the same three party cases as above with the CreatedBy
                        ' condition added. With All and no challan, the WHERE holds CreatedBy
                        ' alone.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str & " Where CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        End If
                    Else
                        ' This query also selects ChallanTableDetail.CompanyID, so DISTINCT keeps
                        ' one row per pair of challan and detail company rather than one row per
                        ' challan.
                        str = "SELECT DISTINCT ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, TotalSaleAmount, DiscountAmount,  " _
                                & " OfferDiscountAmount, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str & " Where ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        End If
                    End If
                    str = str & " ORDER BY ChallanTableMain.ChallanID, ChallanNumb, ChallanDate, PartyName;"

                End If

                dt = cmn.load_datatable(str)
                ' Totals restart at zero on every click. When no rows come back, the total boxes
                ' are set to 0.00 instead.
                If dt.Rows.Count > 0 Then
                    totpdamt = 0
                    totgamt = 0
                    totbamt = 0
                    totvatamt = 0
                    ' autoid is a String, but VB converts it for the addition and stores the
                    ' result back as text, so column 0 shows the serials 1, 2, 3 and so on.
                    autoid = 0
                    For i As Integer = 0 To dt.Rows.Count - 1
                        autoid = autoid + 1
                        ' arr(15) has sixteen slots, indices 0 to 15. The summary fills 0 to 11,
                        ' and Rows.Add takes the array as cell values in column order.
                        Dim arr(15) As String
                        arr(0) = autoid
                        ' For each challan, a second query fetches a CompanyID from its detail
                        ' rows, and that id is passed to db.getcompname to fill the company
                        ' column. This is one extra round trip per row.
                        arr(1) = db.getcompname(db.SelectData("Select CompanyID from ChallanTableDetail where ChallanID=" & dt.Rows(i)("ChallanID").ToString))
                        arr(2) = dt.Rows(i)("PartyName").ToString
                        arr(3) = dt.Rows(i)("ChallanNumb").ToString
                        arr(4) = dt.Rows(i)("ChallanDate1").ToString
                        ' Each amount goes through ToString and Val, so a null field becomes 0 and
                        ' shows as 0.00. Format pads to two decimals, so 12.5 shows as 12.50.
                        arr(5) = Format(Val(dt.Rows(i)("TotalSaleAmount").ToString), "0.00")
                        arr(6) = Format(Val(dt.Rows(i)("DiscountAmount").ToString), "0.00")
                        arr(7) = Format(Val(dt.Rows(i)("OfferDiscountAmount").ToString), "0.00")
                        arr(8) = Format(Val(dt.Rows(i)("BillVatAmount").ToString), "0.00")
                        ' Totals add the unrounded Val values, not the formatted text. For
                        ' example, 10.005 and 20.004 add up to 30.009, which displays as 30.01.
                        totvatamt = totvatamt + Val(dt.Rows(i)("BillVatAmount").ToString)
                        arr(9) = Format(Val(dt.Rows(i)("GrandtotalAmount").ToString), "0.00")
                        totgamt = totgamt + Val(dt.Rows(i)("GrandtotalAmount").ToString)

                        arr(10) = Format(Val(dt.Rows(i)("PaidAmount").ToString), "0.00")
                        totpdamt = totpdamt + Val(dt.Rows(i)("PaidAmount").ToString)

                        arr(11) = Format(Val(dt.Rows(i)("BalanceAmount").ToString), "0.00")
                        totbamt = totbamt + Val(dt.Rows(i)("BalanceAmount").ToString)
                        SummaryGrid.Rows.Add(arr)
                    Next

                    ' Blanking runs only after all rows are added, because it compares each row
                    ' with the rows above it.
                    GenerateUniqueData()
                    txttotamt.Text = Format(Val(totgamt), "0.00")
                    txtpaidamt.Text = Format(Val(totpdamt), "0.00")
                    txtbalamt.Text = Format(Val(totbamt), "0.00")
                    txttotvatamt.Text = Format(Val(totvatamt), "0.00")
                Else
                    txttotamt.Text = Format(0, "0.00")
                    txtpaidamt.Text = Format(0, "0.00")
                    txtbalamt.Text = Format(0, "0.00")
                    txttotvatamt.Text = Format(0, "0.00")
                    MsgBox("No Sale Records Found")
                End If
            End If

            ' Detail mode lists one row per challan line item in Detailgrid. The check below
            ' requires one of the party options before any query is built.
            If rdbtndetail.Checked = True Then
                If rdbtnall.Checked = False And rdbtnparticular.Checked = False Then
                    MsgBox("For Detail Show Either selction has to be made", MsgBoxStyle.Information)
                    Exit Sub
                End If
                DetailGroupBox.Visible = True
                Detailgrid.Rows.Clear()
                SummaryGroupbox.Visible = False
                SummaryGrid.Rows.Clear()

                ' The All/All detail query for user 1 is ordered by ChallanNumb first, while the
                ' other detail queries put CompanyID first. GenerateUniqueData blanks only
                ' adjacent repeats, so this order decides which company names stay visible.
                If rdbtnall.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " WHERE ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#"
                        str = str & " ORDER BY ChallanNumb, ChallanDate,SLno , PartyName;"
                    Else
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#)"
                        str = str & " ORDER BY ChallanNumb, ChallanDate,SLno , PartyName;"
                    End If
                End If

                If rdbtnall.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " Where (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#) and CreatedBy =" & cmbuserid.SelectedValue
                        str = str & " ORDER BY ChallanTableDetail.CompanyID, ChallanNumb, ChallanDate,SLno , PartyName;"
                    Else
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        str = str & " Where ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and (ChallanDate >=#" & stdate & "# and ChallanDate <=#" & endate & "#)" _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        str = str & " ORDER BY ChallanTableDetail.CompanyID, ChallanNumb, ChallanDate,SLno , PartyName;"
                    End If
                End If

                If rdbtnparticular.Checked = True And rdbtnallusers.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        ' As in the summary, All with no challan adds no WHERE, so the detail
                        ' query then covers every company and every date.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue
                        End If
                    Else
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                            & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        ' Same precedence as in the summary. With All, whether or not a challan is
                        ' picked, only the office and YNPermanent conditions are kept.
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Or cmbwholesaleid.Text = "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1"
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue
                        End If
                    End If
                    ' Sorting by company first groups each company's lines together before the
                    ' company column is blanked.
                    str = str & " ORDER BY ChallanTableDetail.CompanyID, ChallanNumb, ChallanDate,SLno , PartyName;"
                End If

                If rdbtnparticular.Checked = True And rdbtnparticularuser.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                        & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str & " Where CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        End If
                    Else
                        str = "SELECT ChallanNumb, format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, PartyName, SLno, GroupID, ProductID, " _
                       & " ProductCompanyID, ProductItemID, YNVat, VATID, VatAmount, Quantity, UnitPrice, TotalSalePrice, ChallanTableDetail.CompanyID"
                        str = str & " FROM (ChallanTableMain INNER JOIN SellerPartyMaster ON ChallanTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) " _
                        & " INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
                        If cmbwholesaleid.Text = "All" And cmbcashmemoid.Text = "" Then
                            str = str & " Where ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text = "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                            & " and ChallanTableMain.SellerPartyID=" & cmbwholesaleid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        ElseIf cmbwholesaleid.Text <> "All" And cmbcashmemoid.Text <> "" Then
                            str = str & " WHERE ChallanTableDetail.CompanyID=" & txtofficeid.Text & " and YNPermanent =-1" _
                            & " and ChallanTableMain.ChallanID=" & cmbcashmemoid.SelectedValue _
                                & " and CreatedBy =" & cmbuserid.SelectedValue
                        End If
                    End If
                    str = str & " ORDER BY ChallanTableDetail.CompanyID, ChallanNumb, ChallanDate,SLno , PartyName;"

                End If

                ' Runs the detail query. unittotal sums TotalSalePrice over every returned line.
                dt = cmn.load_datatable(str)
                If dt.Rows.Count > 0 Then
                    unittotal = 0
                    For i As Integer = 0 To dt.Rows.Count - 1
                        Dim arr(15) As String
                        ' Column 0 gets the company name for the line's own CompanyID, taken from
                        ' the query row rather than from a second query as in the summary.
                        arr(0) = db.getcompname(dt.Rows(i)("CompanyID").ToString)
                        arr(1) = dt.Rows(i)("PartyName").ToString
                        arr(2) = dt.Rows(i)("ChallanNumb").ToString
                        arr(3) = dt.Rows(i)("ChallanDate1").ToString
                        arr(4) = dt.Rows(i)("SLno").ToString
                        ' The product name is looked up from four ids of the line, passed in this
                        ' order: GroupID, ProductCompanyID, ProductID, ProductItemID.
                        arr(5) = db.getProductName(dt.Rows(i)("GroupID").ToString, dt.Rows(i)("ProductCompanyID").ToString, dt.Rows(i)("ProductID").ToString, dt.Rows(i)("ProductItemID").ToString)
                        arr(6) = dt.Rows(i)("Quantity").ToString
                        arr(7) = Format(Val(dt.Rows(i)("UnitPrice").ToString), "0.00")
                        ' IIf receives the YNVat text, and VB converts it to Boolean, so True
                        ' shows Yes and False shows No. Text that does not convert to Boolean
                        ' throws an exception.
                        arr(8) = IIf(dt.Rows(i)("YNVat").ToString, "Yes", "No")
                        arr(9) = db.getvatperc(dt.Rows(i)("VATID").ToString)
                        arr(10) = Format(Val(dt.Rows(i)("VatAmount").ToString), "0.00")
                        arr(11) = Format(Val(dt.Rows(i)("TotalSalePrice").ToString), "0.00")
                        ' Only TotalSalePrice is summed. VatAmount is shown on each line but not
                        ' totalled in this mode.
                        unittotal = unittotal + Val(dt.Rows(i)("TotalSalePrice").ToString)
                        Detailgrid.Rows.Add(arr)
                    Next
                    txtunittotal.Text = Format(Val(unittotal), "0.00")
                    GenerateUniqueData()
                Else
                    ' An empty result still resets the detail total, so an earlier report's figure
                    ' does not stay on screen.
                    txtunittotal.Text = Format(0, "0.00")
                    MsgBox("No Sale Records Found")
                End If
            End If
        Else
            ' If permission is missing at click time, the form leaves through btnclose_Click and
            ' returns to MainFrm.
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Blanks repeated values so that each group's label appears only on its first row. For each
    ''' chosen column it walks down from row 1 and compares each cell with the last non-blank value
    ''' seen. A match is blanked; otherwise the new value is remembered. A column of A, A, A, B, B
    ''' becomes A, blank, blank, B, blank. Each column is handled on its own, so a repeated date is
    ''' blanked even when the challan number changes. Rows(0) is read without checking the count, so
    ''' both callers reach this only after adding at least one row.
    ''' </summary>
    Private Sub GenerateUniqueData()
        Dim checkStr As String
        Dim j As Integer

        ' In the detail grid, columns 0, 2 and 3 hold the company, challan number and date.
        If Detailgrid.Visible = True Then
            checkStr = Detailgrid.Rows(0).Cells(0).Value
            For j = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(j).Cells(0).Value = checkStr Then
                    Detailgrid.Rows(j).Cells(0).Value = String.Empty
                Else
                    checkStr = Detailgrid.Rows(j).Cells(0).Value
                End If
            Next

            checkStr = Detailgrid.Rows(0).Cells(2).Value
            For j = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(j).Cells(2).Value = checkStr Then
                    Detailgrid.Rows(j).Cells(2).Value = String.Empty
                Else
                    checkStr = Detailgrid.Rows(j).Cells(2).Value
                End If
            Next

            checkStr = Detailgrid.Rows(0).Cells(3).Value
            For j = 1 To Detailgrid.Rows.Count - 1
                If Detailgrid.Rows(j).Cells(3).Value = checkStr Then
                    Detailgrid.Rows(j).Cells(3).Value = String.Empty
                Else
                    checkStr = Detailgrid.Rows(j).Cells(3).Value
                End If
            Next
        End If

        ' In the summary grid, columns 1, 2 and 3 hold the company, party and challan number.
        ' Column 0 keeps its serial numbers.
        If SummaryGrid.Visible = True Then
            checkStr = SummaryGrid.Rows(0).Cells(1).Value
            For j = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(j).Cells(1).Value = checkStr Then
                    SummaryGrid.Rows(j).Cells(1).Value = String.Empty
                Else
                    checkStr = SummaryGrid.Rows(j).Cells(1).Value
                End If
            Next

            checkStr = SummaryGrid.Rows(0).Cells(2).Value
            For j = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(j).Cells(2).Value = checkStr Then
                    SummaryGrid.Rows(j).Cells(2).Value = String.Empty
                Else
                    checkStr = SummaryGrid.Rows(j).Cells(2).Value
                End If
            Next

            checkStr = SummaryGrid.Rows(0).Cells(3).Value
            For j = 1 To SummaryGrid.Rows.Count - 1
                If SummaryGrid.Rows(j).Cells(3).Value = checkStr Then
                    SummaryGrid.Rows(j).Cells(3).Value = String.Empty
                Else
                    checkStr = SummaryGrid.Rows(j).Cells(3).Value
                End If
            Next

        End If
    End Sub
End Class
