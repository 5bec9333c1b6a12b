' Shows payment and receipt detail rows in a grid. The rows can be filtered three ways: all rows,
' rows for one party and optionally one invoice or cash memo, or rows matching a cheque number,
' NEFT/RTGS code or bank name. The caller must set PassedText and PassedcompText before the form
' loads, because every query later reads the user id and office id back from txtUsrId and
' txtofficeid. The radio-button handlers switch group boxes and reset the filter combos to the
' text "All". btnshow_Click then builds one SQL string from that radio state and the user id: user
' id 1 is not filtered by company, and any other id is restricted to the office id. It fills the
' grid row by row, looking some values up per row, and finally blanks repeated leading cells
' through generateUniqueData.
Imports System.Data.OleDb

''' <summary>
''' The form keeps no filter state of its own beyond a few fields. What the user has chosen is read
''' directly from the radio buttons and combo texts whenever a query is built.
''' </summary>
Public Class ReceiptPaymentDetails
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Moduleid and REPName are filled in the Load handler and are only read there, for the
    ''' permission check.
    ''' </summary>
    Dim Moduleid As Integer = 0, dblclick As Integer = 0, REPName As String = ""

#Region " CreateParams - extended Style Property "
    ''' <summary>
    ''' ORs the class style 512 (the Win32 CS_NOCLOSE flag) into the window's creation parameters,
    ''' which disables the window's Close command. Leaving the form therefore goes through btnclose,
    ''' which also hands the ids back to the main form and shows it again.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim Result As CreateParams = MyBase.CreateParams
            Const CS_NOCLOSE As Integer = 512
            Result.ClassStyle = Result.ClassStyle Or CS_NOCLOSE
            Return Result
        End Get
    End Property
#End Region

    Dim _passedText As String
    ''' <summary>
    ''' Copies the value into txtUsrId, which is the only place the rest of the form reads the user
    ''' id from. It must be numeric text, because later code converts it with CInt and would raise
    ''' InvalidCastException on an empty or non-numeric string.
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

    Dim _PassedCompText As String
    ''' <summary>
    ''' Copies the value into txtofficeid. That text is concatenated unquoted into every
    ''' "CompanyID=" filter, so it must be a plain number for those queries to parse.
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
    ''' Sets the caption, derives the module id from the report name, and only continues when
    ''' GetPermission returns -1. Otherwise the form closes immediately through btnclose_Click, so
    ''' the main form is shown again.
    ''' </summary>
    Private Sub ReceiptPaymentDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Receipt & Payment Details"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            loadcombo()
            ' Starts in payments, all-rows mode with an empty grid.
            DataGridView.Rows.Clear()
            rdbtnpayments.Checked = True
            rdbtnAll.Checked = True
            ' Called directly because setting Checked to True raises no CheckedChanged event when
            ' the button is already checked, and the reset in that handler must still run.
            rdbtnAll_CheckedChanged(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub


    ''' <summary>
    ''' Close is called first, yet the two textboxes are still read afterwards; this works because
    ''' the form object and its controls remain reachable here. The ids are pushed onto MainFrm
    ''' through its properties before it is shown, so the main form keeps the same user and office.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' Returns the form to its starting view: empty grid, payments and all-rows selected, both
    ''' party groups hidden, the All/particular box (GroupBox3) shown and the search box (GroupBox5)
    ''' hidden.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        GrpPurchaseparty.Visible = False
        GrpSaleParty.Visible = False
        rdbtnpayments.Checked = True
        rdbtnAll.Checked = True
        ' A direct call for the same reason as in Load: rdbtnAll may already be checked, in which
        ' case no event fires.
        rdbtnAll_CheckedChanged(Nothing, e)
        GroupBox3.Visible = True
        GroupBox5.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the purchase-party and sale-party combos. Each lists only parties that appear in
    ''' PaymentTable or ReceiptTable respectively. Every combo's text is set to "All" both before
    ''' and after binding. Binding a DataSource selects the first row and replaces the text, and the
    ''' other handlers treat the exact text "All" as "no filter". "All" is never a row in the bound
    ''' tables.
    ''' </summary>
    Private Sub loadcombo()
        Dim dt, dt1 As DataTable
        Dim Qry, Qry2 As String
        cmbpurchaseParty.Text = "All"
        cmbinvno.Text = "All"
        cmbsaleParty.Text = "All"
        cmbcashmemoid.Text = "All"

        ' Here any non-zero user id lists parties from all companies; only id 0 is restricted to
        ' txtofficeid. For example, user 0 with office 3 sees only parties that have a
        ' PaymentTable or ReceiptTable row with CompanyID 3.
        If CInt(txtUsrId.Text) <> 0 Then
            Qry = "SELECT distinct PartyName, PaymentTable.PurchasePartyID "
            Qry &= " FROM PurchasePartyMaster INNER JOIN PaymentTable ON PurchasePartyMaster.PurchasePartyID = PaymentTable.PurchasePartyID"
            Qry &= " order by PartyName, PaymentTable.PurchasePartyID;"

            Qry2 = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            Qry2 &= " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            Qry2 &= " order by PartyName, ReceiptTable.SellerPartyid;"
        Else
            Qry = "SELECT distinct PartyName, PaymentTable.PurchasePartyID "
            Qry &= " FROM PurchasePartyMaster INNER JOIN PaymentTable ON PurchasePartyMaster.PurchasePartyID = PaymentTable.PurchasePartyID"
            Qry &= " where PaymentTable.CompanyID =" & txtofficeid.Text & " order by PartyName, PaymentTable.PurchasePartyID;"

            Qry2 = "SELECT distinct ReceiptTable.SellerPartyid, PartyName "
            Qry2 &= " FROM SellerPartyMaster INNER JOIN ReceiptTable ON SellerPartyMaster.SellerPartyid = ReceiptTable.SellerPartyid"
            Qry2 &= " Where ReceiptTable.CompanyID =" & txtofficeid.Text
            Qry2 &= " order by PartyName, ReceiptTable.SellerPartyid;"
        End If


        ' PartyName is shown and the party id becomes SelectedValue. Later handlers insert
        ' SelectedValue unquoted into WHERE clauses, so it must stay a numeric column.
        dt = cmn.load_datatable(Qry)
        cmbpurchaseParty.DataSource = dt
        cmbpurchaseParty.DisplayMember = "PartyName"
        cmbpurchaseParty.ValueMember = "PurchasePartyID"
        cmbpurchaseParty.Text = "All"

        dt1 = cmn.load_datatable(Qry2)
        cmbsaleParty.DataSource = dt1
        cmbsaleParty.DisplayMember = "PartyName"
        cmbsaleParty.ValueMember = "SellerPartyid"
        cmbsaleParty.Text = "All"
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to LostFocus, so the invoice list is rebuilt each
    ''' time focus leaves the party box. With "All", the invoice combo is disabled and forced to
    ''' "All". Otherwise invoices for the chosen party are loaded, across all companies for user 1
    ''' and only for txtofficeid for anyone else. DISTINCT and GROUP BY both collapse the result to
    ''' one row per invoice number.
    ''' </summary>
    Private Sub cmbpurchaseParty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpurchaseParty.LostFocus
        Dim Qry As String
        Dim Dt As DataTable
        If cmbpurchaseParty.Text = "All" Then
            cmbinvno.Enabled = False
            cmbinvno.Text = "All"
        Else
            cmbinvno.Enabled = True
            If CInt(txtUsrId.Text) <> 1 Then
                Qry = "SELECT distinct InvoiceNumber FROM PaymentTable"
                Qry &= " WHERE PurchasePartyid = " & cmbpurchaseParty.SelectedValue & " and CompanyID=" & txtofficeid.Text
                Qry &= " Group By InvoiceNumber "
                Qry &= " ORDER BY InvoiceNumber;"
            Else
                Qry = "SELECT distinct InvoiceNumber FROM PaymentTable"
                Qry &= " WHERE PurchasePartyid = " & cmbpurchaseParty.SelectedValue
                Qry &= " Group By InvoiceNumber "
                Qry &= " ORDER BY InvoiceNumber;"
            End If
            Dt = cmn.load_datatable(Qry)
            cmbinvno.DataSource = Dt
            cmbinvno.DisplayMember = "InvoiceNumber"
            cmbinvno.ValueMember = "InvoiceNumber"
            ' Moves focus on to the invoice combo, so the user picks an invoice right after
            ' choosing a party.
            cmbinvno.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Three independent checks, not an If/ElseIf chain, so every matching block runs. In search
    ''' mode both party filters are reset and the search panel is put into cheque mode. Setting
    ''' rdbtncheque.Checked raises rdbtncheque_CheckedChanged, which shows and clears txtchequeno.
    ''' The visibility lines after it repeat that state explicitly.
    ''' </summary>
    Private Sub rdbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAll.CheckedChanged
        If rdbtnpayments.Checked = True And rdbtnAll.Checked = True Then
            GrpPurchaseparty.Visible = False
            cmbpurchaseParty.Text = "All"
            cmbinvno.Text = "All"
        End If

        If rdbtnreceipts.Checked = True And rdbtnAll.Checked = True Then
            GrpSaleParty.Visible = False
            cmbsaleParty.Text = "All"
            cmbcashmemoid.Text = "All"
        End If

        If rdbtnsearch.Checked = True Then
            GrpPurchaseparty.Visible = False
            cmbpurchaseParty.Text = "All"
            cmbinvno.Text = "All"

            GrpSaleParty.Visible = False
            cmbsaleParty.Text = "All"
            cmbcashmemoid.Text = "All"

            GroupBox5.Visible = True
            rdbtnpaysearch.Checked = True
            rdbtncheque.Checked = True
            rdbtnneft.Checked = False
            rdbtnbank.Checked = False

            txtneft.Visible = False
            cmbbankname.Visible = False
            txtchequeno.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This handler also fires when rdbtnparticular is unchecked. Both branches test Checked, so
    ''' nothing happens then. Each branch shows only the party group that matches the
    ''' payments/receipts choice, resets its two combos to "All" and focuses the party combo.
    ''' </summary>
    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnpayments.Checked = True And rdbtnparticular.Checked = True Then
            GrpPurchaseparty.Visible = True
            cmbpurchaseParty.Text = "All"
            cmbinvno.Text = "All"
            cmbpurchaseParty.Focus()
        End If

        If rdbtnreceipts.Checked = True And rdbtnparticular.Checked = True Then
            GrpSaleParty.Visible = True
            cmbsaleParty.Text = "All"
            cmbcashmemoid.Text = "All"
            cmbsaleParty.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the purchase-party handler for receipts. It is wired to LostFocus and loads cash
    ''' memo numbers for the chosen seller party, restricted by company unless the user id is 1.
    ''' Unlike the purchase side, it does not move focus to the next combo.
    ''' </summary>
    Private Sub cmbsaleParty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsaleParty.LostFocus
        Dim Qry As String
        Dim Dt As DataTable
        If cmbsaleParty.Text = "All" Then
            cmbcashmemoid.Text = "All"
            cmbcashmemoid.Enabled = False
        Else
            cmbcashmemoid.Enabled = True
            If CInt(txtUsrId.Text) <> 1 Then
                Qry = "SELECT distinct CashMemoNumb FROM ReceiptTable"
                Qry &= " WHERE SellerPartyid = " & cmbsaleParty.SelectedValue & " and Companyid=" & txtofficeid.Text
                Qry &= " Group By CashMemoNumb "
                Qry &= " ORDER BY CashMemoNumb;"
            Else
                Qry = "SELECT distinct CashMemoNumb FROM ReceiptTable"
                Qry &= " WHERE SellerPartyid = " & cmbsaleParty.SelectedValue
                Qry &= " Group By CashMemoNumb "
                Qry &= " ORDER BY CashMemoNumb;"
            End If
            Dt = cmn.load_datatable(Qry)
            cmbcashmemoid.DataSource = Dt
            cmbcashmemoid.DisplayMember = "CashMemoNumb"
            cmbcashmemoid.ValueMember = "CashMemoNumb"
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid, then builds one SQL string. Two blocks handle user id 1 (no company filter)
    ''' and every other id (adds "CompanyID=" plus txtofficeid). Inside a block, later If statements
    ''' overwrite Qry, so the last matching mode wins. In particular mode there are three cases. A
    ''' party text of "All" gives the same query as all-rows mode. A chosen party with memo or
    ''' invoice "All" filters by party only. Both chosen filters by both. For example, user 7,
    ''' office 2, receipts, party 15 and memo CM9 gives: WHERE CompanyID=2 and SellerPartyid=15 and
    ''' CashMemoNumb='CM9'.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        DataGridView.Rows.Clear()
        Dim dt As DataTable
        Dim Qry As String = "", strarry() As String, i As Integer

        If CInt(txtUsrId.Text) = 1 Then
            If rdbtnpayments.Checked = True Then
                If rdbtnAll.Checked = True Then
                    ' The SQL format call returns each date as dd/MM/yyyy text under an alias
                    ' ending in 1. The row loop below reads these alias names, so a renamed alias
                    ' here must also be renamed there. The doubled quotes in the VB string become
                    ' single double-quote characters in the SQL.
                    Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                    Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                    Qry &= " OtherDescrip"
                    Qry &= " FROM PaymentDetailsTable order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                End If

                If rdbtnparticular.Checked = True Then
                    If cmbpurchaseParty.Text = "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    ElseIf cmbinvno.Text = "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        ' SelectedValue is the PurchasePartyID bound in loadcombo and goes in
                        ' unquoted as a number.
                        Qry &= " FROM PaymentDetailsTable Where PurchasePartyid=" & cmbpurchaseParty.SelectedValue
                        Qry &= " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    ElseIf cmbpurchaseParty.Text <> "All" And cmbinvno.Text <> "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        ' The invoice number is a text column, so it is quoted and passed through
                        ' SqlText to double any apostrophes.
                        Qry &= " FROM PaymentDetailsTable Where PurchasePartyid=" & cmbpurchaseParty.SelectedValue & " and InvoiceNumber='" & SqlText(cmbinvno.Text) & "'"
                        Qry &= " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                End If
            End If

            If rdbtnreceipts.Checked = True Then
                If rdbtnAll.Checked = True Then
                    ' Receipt queries also select ReceiptDate as ReceiptDate1. Payment rows have
                    ' no such column here, so their date is looked up per row later from
                    ' PaymentTable.
                    Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                    Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                    Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                    Qry &= " FROM ReceiptDetailsTable order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                End If

                If rdbtnparticular.Checked = True Then
                    If cmbsaleParty.Text = "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    ElseIf cmbcashmemoid.Text = "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where SellerPartyid=" & cmbsaleParty.SelectedValue
                        Qry &= " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    ElseIf cmbsaleParty.Text <> "All" And cmbcashmemoid.Text <> "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where SellerPartyid=" & cmbsaleParty.SelectedValue & " and CashMemoNumb='" & SqlText(cmbcashmemoid.Text) & "'"
                        Qry &= " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                End If
            End If

            ' VB's And evaluates verify() even when search is not selected. verify returns 0 in
            ' that case without showing messages, because it tests rdbtnsearch itself. When search
            ' is selected and verify fails, none of the search queries below is assigned.
            If rdbtnsearch.Checked = True And verify() = 0 Then
                If rdbtnpaysearch.Checked = True Then
                    ' Cheque, NEFT and bank are separate Ifs. The option handlers normally leave
                    ' only one of them checked, so only one assignment takes effect.
                    If rdbtncheque.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where ChequeNo='" & SqlText(txtchequeno.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If

                    If rdbtnneft.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where RTGSNEFT_TransCd='" & SqlText(txtneft.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                    If rdbtnbank.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where BankName='" & SqlText(cmbbankname.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                End If
                ' The same three searches run against ReceiptDetailsTable and include the
                ' formatted ReceiptDate, which the row loop needs for receipt rows.
                If rdbtnsalesearch.Checked = True Then
                    If rdbtncheque.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where ChequeNo='" & SqlText(txtchequeno.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                    If rdbtnneft.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where RTGSNEFT_TransCd='" & SqlText(txtneft.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                    If rdbtnbank.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where BankName='" & SqlText(cmbbankname.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                End If
            End If
        End If

        ' This block repeats every query above with CompanyID fixed to txtofficeid. A change to a
        ' query in one block usually needs the same change in the other.
        If CInt(txtUsrId.Text) <> 1 Then
            If rdbtnpayments.Checked = True Then
                If rdbtnAll.Checked = True Then
                    Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                    Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                    Qry &= " OtherDescrip "
                    Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                End If

                If rdbtnparticular.Checked = True Then
                    If cmbpurchaseParty.Text = "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    ElseIf cmbinvno.Text = "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " and PurchasePartyid=" & cmbpurchaseParty.SelectedValue
                        Qry &= " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    ElseIf cmbpurchaseParty.Text <> "All" And cmbinvno.Text <> "All" Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        ' The full filter chain for a particular purchase party and invoice:
                        ' company, then party id, then the quoted invoice number.
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " and PurchasePartyid=" & cmbpurchaseParty.SelectedValue & " and InvoiceNumber='" & SqlText(cmbinvno.Text) & "'"
                        Qry &= " order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                End If
            End If

            If rdbtnreceipts.Checked = True Then
                If rdbtnAll.Checked = True Then
                    Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                    Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                    Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                    Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                End If

                If rdbtnparticular.Checked = True Then
                    If cmbsaleParty.Text = "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    ElseIf cmbcashmemoid.Text = "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " and SellerPartyid=" & cmbsaleParty.SelectedValue
                        Qry &= " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    ElseIf cmbsaleParty.Text <> "All" And cmbcashmemoid.Text <> "All" Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " and SellerPartyid=" & cmbsaleParty.SelectedValue & " and CashMemoNumb='" & SqlText(cmbcashmemoid.Text) & "'"
                        Qry &= " order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                End If
            End If

            ' Same guard as the user-1 search: verify must return 0 before any search query is
            ' assigned.
            If rdbtnsearch.Checked = True And verify() = 0 Then
                If rdbtnpaysearch.Checked = True Then
                    If rdbtncheque.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " and ChequeNo='" & SqlText(txtchequeno.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If

                    If rdbtnneft.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " and RTGSNEFT_TransCd='" & SqlText(txtneft.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                    If rdbtnbank.Checked = True Then
                        Qry = "SELECT CompanyID, PaymentID, PurchaseID, InvoiceNumber, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1, PurchasePartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip"
                        Qry &= " FROM PaymentDetailsTable Where CompanyID=" & txtofficeid.Text & " and BankName='" & SqlText(cmbbankname.Text) & "' order by CompanyID, PaymentID, PurchaseID, InvoiceNumber"
                    End If
                End If
                If rdbtnsalesearch.Checked = True Then
                    If rdbtncheque.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " and ChequeNo='" & SqlText(txtchequeno.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                    If rdbtnneft.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " and RTGSNEFT_TransCd='" & SqlText(txtneft.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                    If rdbtnbank.Checked = True Then
                        Qry = "SELECT CompanyID, ReceiptID, SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyid, ByWhat, ChequeNo,"
                        Qry &= " format(ChequeDate,""dd/MM/yyyy"") as ChequeDate1, BankName, RTGSNEFT_TransCd, format(TransDate,""dd/MM/yyyy"") as TransDate1, "
                        Qry &= " OtherDescrip, format(ReceiptDate,""dd/MM/yyyy"") as ReceiptDate1"
                        Qry &= " FROM ReceiptDetailsTable Where CompanyID=" & txtofficeid.Text & " and BankName='" & SqlText(cmbbankname.Text) & "' order by CompanyID, ReceiptID, SaleID, CashMemoNumb"
                    End If
                End If
            End If
        End If

        ' Each result row becomes one grid row of display strings. Company and party ids are
        ' turned into names, and some columns are fetched with extra per-row queries.
        dt = cmn.load_datatable(Qry)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' A fresh array is allocated for every row, so no value can carry over from the
                ' previous row. It has 21 slots (0 to 20), but only 0 to 11 are filled here.
                ReDim strarry(20)
                strarry(0) = db.getcompname(dt.Rows(i)("CompanyID").ToString())
                ' Payment search results use the payment column layout. The test covers both
                ' rdbtnpayments and rdbtnpaysearch because, in search mode, rdbtnpayments is not
                ' the checked option.
                If rdbtnpayments.Checked = True Or rdbtnpaysearch.Checked = True Then
                    ' The second argument differs between the two branches: 2 for a purchase party
                    ' here, 1 for a seller party below.
                    strarry(1) = db.getPartyName(dt.Rows(i)("PurchasePartyid").ToString(), 2)
                    strarry(2) = dt.Rows(i)("InvoiceNumber").ToString()
                    ' One extra query per payment row fetches PaymentDate from PaymentTable by
                    ' PaymentID. Together with the PaidAmount lookup below, N payment rows cost 2N
                    ' extra queries, while receipts cost N.
                    strarry(3) = db.SelectData("Select format(PaymentDate,""dd/MM/yyyy"") as PaymentDate1 from PaymentTable where PaymentID= " & dt.Rows(i)("PaymentID").ToString())
                End If
                If rdbtnreceipts.Checked = True Or rdbtnsalesearch.Checked = True Then
                    strarry(1) = db.getPartyName(dt.Rows(i)("SellerPartyid").ToString(), 1)
                    strarry(2) = dt.Rows(i)("CashMemoNumb").ToString()
                    strarry(3) = dt.Rows(i)("ReceiptDate1").ToString()
                End If

                ' Column 4 holds the payment mode derived from ByWhat.
                strarry(4) = db.getmode(dt.Rows(i)("ByWhat").ToString())
                If rdbtnpayments.Checked = True Or rdbtnpaysearch.Checked = True Then
                    ' The amount always comes from the header table (PaymentTable or ReceiptTable)
                    ' by id. Any mode that is not payments or a payment search falls to the
                    ' receipt lookup.
                    strarry(5) = db.SelectData("Select PaidAmount from PaymentTable where PaymentID= " & dt.Rows(i)("PaymentID").ToString())
                Else
                    strarry(5) = db.SelectData("Select PaidAmount from ReceiptTable where ReceiptID= " & dt.Rows(i)("ReceiptID").ToString())
                End If

                strarry(6) = dt.Rows(i)("ChequeNo").ToString()
                ' A date that formats as 01/01/1900 is shown as an empty cell. For example, a cash
                ' payment stored with ChequeDate 1900-01-01 displays no cheque date, while
                ' 15/03/2021 is shown unchanged.
                If dt.Rows(i)("ChequeDate1").ToString() = "01/01/1900" Then
                    strarry(7) = ""
                Else
                    strarry(7) = dt.Rows(i)("ChequeDate1").ToString()
                End If
                strarry(8) = dt.Rows(i)("BankName").ToString()
                strarry(9) = dt.Rows(i)("RTGSNEFT_TransCd").ToString()
                If dt.Rows(i)("TransDate1").ToString() = "01/01/1900" Then
                    strarry(10) = ""
                Else
                    strarry(10) = dt.Rows(i)("TransDate1").ToString()
                End If
                strarry(11) = dt.Rows(i)("OtherDescrip").ToString()

                ' Rows.Add takes the array as the cell values of one new row, filled from column 0
                ' onward.
                DataGridView.Rows.Add(strarry)
            Next
            ' Called only when at least one row was added, because generateUniqueData reads row 0
            ' unconditionally.
            generateUniqueData()
        Else
            ' The same message appears for receipts and searches. The form is then reset through
            ' btncancel_Click, which discards the current filters.
            MsgBox("No Payment records found")
            btncancel_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns Object. The result is 0 when the search input is usable and
    ''' -1 otherwise, and callers compare it with 0. All checks run independently, so one click can
    ''' show several message boxes. Outside search mode it returns 0 without checking anything.
    ''' </summary>
    Private Function verify()
        verify = 0
        If rdbtnsearch.Checked = True Then
            ' Rejects a search with neither the payment nor the receipt search option selected.
            If rdbtnpaysearch.Checked = False And rdbtnsalesearch.Checked = False Then
                MsgBox("Select Criteria for Search")
                verify = -1
            End If
            If rdbtncheque.Checked = False And rdbtnneft.Checked = False And rdbtnbank.Checked = False Then
                MsgBox("For Search Any one of the Selection Has to be Made")
                verify = -1
            End If
            ' Only an exactly empty string is rejected; a value made only of spaces passes and is
            ' searched as-is.
            If rdbtncheque.Checked = True And txtchequeno.Text = "" Then
                MsgBox("Cheque No cannot be Blank")
                verify = -1
            End If
            If rdbtnneft.Checked = True And txtneft.Text = "" Then
                MsgBox("NEFT/RTGS No. cannot be Blank")
                verify = -1
            End If
            ' Tests the typed combo text, not SelectedValue, so a bank name that is not in the
            ' list still passes and is searched literally.
            If rdbtnbank.Checked = True And cmbbankname.Text = "" Then
                MsgBox("Bank Name cannot be Blank")
                verify = -1
            End If
        End If
    End Function

    ''' <summary>
    ''' Blanks values in columns 0, 1 and 2 that equal the most recent value kept above them in the
    ''' same column, so repeated company, party and invoice or memo values show only once. LastVal
    ''' is not updated when a cell is blanked, so A, A, B, B becomes A, "", B, "", and A, A, A
    ''' becomes A, "", "". Each column is handled on its own, so a party cell is blanked even where
    ''' the company changes if the same party name sits directly above it. The grouping depends on
    ''' the ORDER BY in btnshow_Click, which puts CompanyID first.
    ''' </summary>
    Private Sub generateUniqueData()
        Dim LastVal As String = ""
        LastVal = DataGridView.Rows(0).Cells(0).Value
        For i = 1 To DataGridView.Rows.Count - 1
            If DataGridView.Rows(i).Cells(0).Value = LastVal Then
                DataGridView.Rows(i).Cells(0).Value = String.Empty
            Else
                LastVal = DataGridView.Rows(i).Cells(0).Value
            End If
        Next

        LastVal = DataGridView.Rows(0).Cells(1).Value
        For i = 1 To DataGridView.Rows.Count - 1
            If DataGridView.Rows(i).Cells(1).Value = LastVal Then
                DataGridView.Rows(i).Cells(1).Value = String.Empty
            Else
                LastVal = DataGridView.Rows(i).Cells(1).Value
            End If
        Next

        LastVal = DataGridView.Rows(0).Cells(2).Value
        For i = 1 To DataGridView.Rows.Count - 1
            If DataGridView.Rows(i).Cells(2).Value = LastVal Then
                DataGridView.Rows(i).Cells(2).Value = String.Empty
            Else
                LastVal = DataGridView.Rows(i).Cells(2).Value
            End If
        Next
    End Sub

    ''' <summary>
    ''' The three search-type handlers each show one input and hide and clear the other two. This
    ''' keeps verify and the query builder reading only the active field. Only the newly checked
    ''' button acts, because each handler tests its own Checked.
    ''' </summary>
    Private Sub rdbtncheque_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtncheque.CheckedChanged
        If rdbtncheque.Checked = True Then
            txtchequeno.Visible = True
            txtchequeno.Text = ""
            txtchequeno.Focus()
            txtneft.Visible = False
            txtneft.Text = ""
            cmbbankname.Visible = False
            cmbbankname.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Switches the search input to the NEFT/RTGS code box and focuses it.
    ''' </summary>
    Private Sub rdbtnneft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnneft.CheckedChanged
        If rdbtnneft.Checked = True Then
            txtchequeno.Visible = False
            txtchequeno.Text = ""
            txtneft.Visible = True
            txtneft.Text = ""
            txtneft.Focus()
            cmbbankname.Visible = False
            cmbbankname.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Switches the search input to the bank combo. Its list comes from the payment or receipt
    ''' search handler below.
    ''' </summary>
    Private Sub rdbtnbank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnbank.CheckedChanged
        If rdbtnbank.Checked = True Then
            txtchequeno.Visible = False
            txtchequeno.Text = ""
            txtneft.Visible = False
            txtneft.Text = ""
            cmbbankname.Visible = True
            cmbbankname.Text = ""
            cmbbankname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaves search mode for receipts. Setting the five search radios to False keeps the search
    ''' state and inputs from leaking into a later payments or receipts query. GroupBox3
    ''' (All/particular) is shown again.
    ''' </summary>
    Private Sub rdbtnreceipts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnreceipts.CheckedChanged
        If rdbtnreceipts.Checked = True Then
            GroupBox5.Visible = False
            txtchequeno.Text = ""
            txtneft.Text = ""
            cmbbankname.Text = ""

            rdbtnpaysearch.Checked = False
            rdbtnsalesearch.Checked = False
            rdbtncheque.Checked = False
            rdbtnneft.Checked = False
            rdbtnbank.Checked = False
            GroupBox3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Identical reset for payments. Both handlers stay in step so that switching between payments
    ''' and receipts always clears search state.
    ''' </summary>
    Private Sub rdbtnpayments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnpayments.CheckedChanged
        If rdbtnpayments.Checked = True Then
            GroupBox5.Visible = False
            txtchequeno.Text = ""
            txtneft.Text = ""
            cmbbankname.Text = ""

            rdbtnpaysearch.Checked = False
            rdbtnsalesearch.Checked = False
            rdbtncheque.Checked = False
            rdbtnneft.Checked = False
            rdbtnbank.Checked = False
            GroupBox3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads the bank list from PaymentDetailsTable: all companies for user id 1, otherwise only
    ''' txtofficeid. There is no Checked test, so it also runs when the option is unchecked.
    ''' Clearing the text after binding keeps the first bank from being preselected, so verify still
    ''' requires the user to pick one.
    ''' </summary>
    Private Sub rdbtnpaysearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnpaysearch.CheckedChanged
        Dim dt As DataTable
        Dim Qry As String

        If CInt(txtUsrId.Text) = 1 Then
            Qry = "Select distinct BankName from PaymentDetailsTable order by BankName"
        Else
            Qry = "Select distinct BankName from PaymentDetailsTable where CompanyID=" & txtofficeid.Text & " order by BankName"
        End If
        dt = cmn.load_datatable(Qry)
        cmbbankname.DataSource = dt
        cmbbankname.DisplayMember = "BankName"
        cmbbankname.ValueMember = "BankName"
        cmbbankname.Text = ""
    End Sub

    ''' <summary>
    ''' The receipt-side counterpart: the bank list comes from ReceiptDetailsTable, with the same
    ''' company rule and the same run-on-uncheck behaviour.
    ''' </summary>
    Private Sub rdbtnsalesearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnsalesearch.CheckedChanged
        Dim dt As DataTable
        Dim Qry As String

        If CInt(txtUsrId.Text) = 1 Then
            Qry = "Select distinct BankName from ReceiptDetailsTable order by BankName"
        Else
            Qry = "Select distinct BankName from ReceiptDetailsTable where CompanyID=" & txtofficeid.Text & " order by BankName"
        End If
        dt = cmn.load_datatable(Qry)
        cmbbankname.DataSource = dt
        cmbbankname.DisplayMember = "BankName"
        cmbbankname.ValueMember = "BankName"
        cmbbankname.Text = ""
    End Sub

    ''' <summary>
    ''' Enters search mode. The party filters are hidden and reset to "All", GroupBox3 is replaced
    ''' by GroupBox5, and rdbtnAll and the payment search option are checked.
    ''' </summary>
    Private Sub rdbtnsearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnsearch.CheckedChanged
        If rdbtnsearch.Checked = True Then
            GroupBox3.Visible = False

            GrpPurchaseparty.Visible = False
            GrpSaleParty.Visible = False
            cmbpurchaseParty.Text = "All"
            cmbinvno.Text = "All"
            cmbsaleParty.Text = "All"
            cmbcashmemoid.Text = "All"

            GroupBox5.Visible = True
            rdbtnAll.Checked = True
            rdbtnpaysearch.Checked = True
            ' A direct call so the bank list is loaded even when rdbtnpaysearch was already
            ' checked and no event fired. If the option was unchecked, the list is loaded twice,
            ' which gives the same result.
            rdbtnpaysearch_CheckedChanged(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Makes text safe to place inside a single-quoted SQL literal by doubling each apostrophe; for
    ''' example A'B becomes A''B. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
End Class
