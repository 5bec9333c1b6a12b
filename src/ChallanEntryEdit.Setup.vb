Partial Public Class ChallanEntryEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overrides the window creation parameters so the form's window class gets CS_NOCLOSE, which
    ''' disables the title-bar close command. Leaving the form therefore goes through
    ''' btnclose_Click, which reopens MainFrm.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            Const CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Keeps the user id passed in by the caller and mirrors it into txtUsrId, which Load,
    ''' loadcombo and btnclose_Click read. It must be set before the form loads, because loadcombo
    ''' applies CInt to txtUsrId and CInt cannot convert empty text.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            Me.txtUsrId.Text = _passedText
        End Set
    End Property
    ''' <summary>
    ''' Keeps the company id and mirrors it into txtofficeid. That text is concatenated as a numeric
    ''' CompanyID into the party, receipt and challan queries.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            Me.txtofficeid.Text = _PassedCompText
        End Set
    End Property

    ''' <summary>
    ''' On Enter or Tab, looks up the typed party name within the current company. If the party is
    ''' found, it fills the contact fields and, when a credit-limit row exists, shows the limit and
    ''' the credit still available. If the party is not found, the credit fields become editable and
    ''' newparty is set to -1.
    ''' </summary>
    Private Sub cmbpartyid_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                Dim creditamt As Double
                Dim creditlimitamt As Double : Dim dt2 As DataTable
                ' The count guards the Rows(0) reads below, so the detail query runs only when a
                ' party with exactly this name exists in the company. Apostrophes are doubled so
                ' that a name containing one stays inside the SQL string literal.
                If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and CompanyID=" & Me.txtofficeid.Text) > 0 Then
                    Dim dt As DataTable
                    dt = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and CompanyID=" & Me.txtofficeid.Text)
                    ' Setting SelectedValue from the first matching row binds the combo to that
                    ' party's id. The credit-limit and receipt queries below read that id back.
                    Me.cmbpartyid.SelectedValue = dt.Rows(0).Item("SellerPartyID").ToString
                    Me.txtpartyaddress.Text = dt.Rows(0).Item("PartyAddress").ToString
                    Me.txtcontactno.Text = dt.Rows(0).Item("PartyContactNo").ToString
                    Me.txtmobileno.Text = dt.Rows(0).Item("PartyMobileNo").ToString
                    Me.txtvatno.Text = dt.Rows(0).Item("PartyVatNo").ToString
                    Me.txtcstno.Text = dt.Rows(0).Item("PartyCSTNo").ToString
                    If db.SelectData("Select count(SellerPartyID) from SellerCreditLimit where SellerPartyID=" & CStr(cmbpartyid.SelectedValue)) > 0 Then
                        dt2 = cmn.load_datatable("Select CreditAmount, CreditDays from SellerCreditLimit where SellerPartyID=" & CStr(Me.cmbpartyid.SelectedValue))
                        ' A stored credit limit is shown read-only; only parties without one get
                        ' editable credit fields.
                        Me.txtcreditamt.ReadOnly = True
                        Me.txtcreditdays.ReadOnly = True
                        Me.txtcreditamt.TextAlign = HorizontalAlignment.Right
                        Me.txtcreditdays.TextAlign = HorizontalAlignment.Right
                        Me.txtcreditamt.Text = Format(Val(dt2.Rows(0).Item("CreditAmount").ToString), "0.00")
                        Dim query As String = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                        query = query & " FROM ReceiptTable WHERE SellerPartyid =" & CStr(Me.cmbpartyid.SelectedValue) & " and Companyid=" & Me.txtofficeid.Text
                        Dim tt3 As DataTable
                        tt3 = cmn.load_datatable(query)

                        ' Outstanding is total billed minus (paid plus discount) over the party's
                        ' receipts in this company. For example, billed 10000, paid 6000 and
                        ' discount 500 leave 3500 outstanding. A null sum, as when there are no
                        ' receipts, becomes empty text, which Val reads as 0.
                        creditamt = Val(tt3.Rows(0).Item("SumOfGrandtotalAmount").ToString) - (Val(tt3.Rows(0).Item("SumOfPaidAmount").ToString) + Val(tt3.Rows(0).Item("SumOfDiscountAmt").ToString))
                        ' Available credit is the limit minus the outstanding amount, so a 5000
                        ' limit with 3500 outstanding shows 1500. The result goes negative when
                        ' outstanding exceeds the limit.
                        creditlimitamt = Val(dt2.Rows(0).Item("CreditAmount").ToString) - creditamt
                        Me.txtavailamt.Text = Format(Val(creditlimitamt), "0.00")
                    Else
                        ' The party exists but has no credit-limit row, so the limit and days
                        ' become editable. The available amount stays read-only and keeps whatever
                        ' text it had.
                        Me.txtcreditamt.ReadOnly = False
                        Me.txtcreditdays.ReadOnly = False
                        Me.txtavailamt.ReadOnly = True
                    End If
                Else
                    ' No party with this name exists in the company, so it is handled as a new
                    ' party and available credit is reset to 0.00. Setting newparty to -1 makes
                    ' txtcreditamt's key handler copy the entered limit into the available amount.
                    Me.txtcreditamt.ReadOnly = False
                    Me.txtcreditdays.ReadOnly = False
                    Me.txtavailamt.Text = Format(Val(0), "0.00")
                    Me.txtavailamt.ReadOnly = True
                    newparty = -1
                End If

        End Select
    End Sub

    ''' <summary>
    ''' On Enter or Tab, copies the credit amount into the available amount, but only when newparty
    ''' is -1, meaning no party was matched. Focus then moves to the order number in every case.
    ''' </summary>
    Private Sub txtcreditamt_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcreditamt.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If newparty = -1 Then
                    Me.txtavailamt.Text = Me.txtcreditamt.Text
                End If
                Me.txtorderno.Focus()
        End Select
    End Sub

    Private Sub ChallanEntryEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 1
        Me.Text = db.getheader
        Moduleid = 23
        ' Either permission code is enough to open the form; GetPermission returning -1 is treated
        ' as granted. Otherwise a message is shown and btnclose_Click returns to MainFrm.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then 'EDIT, VIEW
            loadcombo()
            MsgBox("Only Party Details and Challan Details can be edited", MsgBoxStyle.Information, "Trader")
            ' Empties tmpsaleBundleOffers when the form opens. clearall empties it again, so each
            ' reset starts with no offers rows.
            db.SelectData("Delete from tmpsaleBundleOffers")
            Me.txtavailamt.Text = Format(Val(0), "0.00")
            Me.txtcreditamt.Text = Format(Val(0), "0.00")
            Call clearall()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        clearall()
        loadcombo()
    End Sub
    ''' <summary>
    ''' Resets the form to a blank entry. It sets newparty back to 0, blanks the three group boxes
    ''' through cmn.Blank, empties the grid, sets both dates to today, zeroes every money field,
    ''' unchecks and hides the bill-VAT picker, and rebinds the combos.
    ''' </summary>
    Private Sub clearall()
        newparty = 0
        cmn.Blank(GroupBox1)
        cmn.Blank(GroupBox5)
        cmn.Blank(GroupBox2)
        Me.DataGridView.Rows.Clear()
        Me.dtorderdate.Text = FormatDateTime(Now, vbShortDate)
        Me.dtdespatcheddate.Text = FormatDateTime(Now, vbShortDate)
        Me.txtsaletotalvalue.Text = Format(Val(0), "0.00")
        Me.txtdiscountamt.Text = Format(Val(0), "0.00")
        Me.txtdiscOfferamt.Text = Format(Val(0), "0.00")
        Me.txtpayableamt.Text = Format(Val(0), "0.00")
        Me.txtamountpaid.Text = Format(Val(0), "0.00")
        Me.txtbalanceamt.Text = Format(Val(0), "0.00")
        Me.chkynbillvat.Checked = False
        Me.txtbillvatamt.Text = Format(Val(0), "0.00")
        Me.txtcreditamt.ReadOnly = False
        Me.txtcreditdays.ReadOnly = False
        db.SelectData("Delete from tmpsaleBundleOffers")
        Me.txtavailamt.Text = Format(Val(0), "0.00")
        Me.txtbillvatamt.Text = Format(Val(0), "0.00")
        Me.chkynbillvat.Checked = False
        ' The VAT selector and its label are hidden while the bill-VAT box is unchecked.
        Me.Label29.Visible = False : Me.cmbbillvatid.Visible = False

        loadcombo()
        Me.Label38.Text = "Maximum 250 Characters"
        Me.Label38.ForeColor = Color.Black
        Me.Label39.Text = "Maximum 250 Characters"
        Me.Label39.ForeColor = Color.Black
    End Sub


    ''' <summary>
    ''' Closes this form first, then passes the user and company ids back to MainFrm before showing
    ''' it, so the main form keeps the same user and company.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = Me.txtofficeid.Text
        MainFrm.Show()
    End Sub


    ''' <summary>
    ''' Shows how many of 250 disclaimer characters remain. The count goes negative and turns red
    ''' past the limit; for example, 260 characters show -10 in red. Nothing here truncates the
    ''' text.
    ''' </summary>
    Private Sub txtdisclaimer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdisclaimer.TextChanged
        Dim tot As Integer
        Dim chars As Integer = 0
        tot = 0
        chars = Val(Me.txtdisclaimer.Text.Length)
        tot = 250 - chars
        If tot >= 0 Then
            Me.Label38.Text = "Characters Remaining :" & tot
            Me.Label38.ForeColor = Color.Black
        Else
            Me.Label38.Text = "Characters Remaining :" & tot
            Me.Label38.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Runs the same 250-character countdown for the warranty text, shown on Label39.
    ''' </summary>
    Private Sub txtwarranty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtwarranty.TextChanged
        Dim tot As Integer
        Dim chars As Integer = 0
        tot = 0
        chars = Val(Me.txtwarranty.Text.Length)
        tot = 250 - chars
        If tot >= 0 Then
            Me.Label39.Text = "Characters Remaining :" & tot
            Me.Label39.ForeColor = Color.Black
        Else
            Me.Label39.Text = "Characters Remaining :" & tot
            Me.Label39.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Binds the party, VAT and challan combos. User id 1 sees every party and every challan. Any
    ''' other user sees only the parties of its own company, and only that company's challans with
    ''' YNPermanent=-1.
    ''' </summary>
    Private Sub loadcombo()
        Dim dt As DataTable
        Dim query As String
        If CInt(Me.txtUsrId.Text) = 1 Then
            query = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        Else
            query = "Select SellerPartyID, PartyName from SellerPartyMaster where Companyid =" & Me.txtofficeid.Text & " order by PartyName"
        End If
        dt = cmn.load_datatable(query)
        Me.cmbpartyid.DataSource = dt
        Me.cmbpartyid.DisplayMember = "PartyName"
        Me.cmbpartyid.ValueMember = "SellerPartyID"
        ' Clearing Text after binding leaves no party shown, so the user must type or pick one.
        Me.cmbpartyid.Text = ""

        Dim Cmbdtb As DataTable : Cmbdtb = cmn.load_datatable("Select VatId, VatName from VatMaster order by Vatid")
        Me.cmbbillvatid.DataSource = Cmbdtb
        Me.cmbbillvatid.DisplayMember = "VatName"
        Me.cmbbillvatid.ValueMember = "Vatid"

        Dim Cbtable As DataTable
        If CInt(Me.txtUsrId.Text) = 1 Then
            query = " SELECT ChallanID, ChallanNumb fROM ChallanTableMain order by ChallanNumb"
        Else
            query = " SELECT ChallanID, ChallanNumb fROM ChallanTableMain where CompanyID=" & Me.txtofficeid.Text & " and YNPermanent=-1 order by ChallanNumb"
        End If
        Cbtable = cmn.load_datatable(query)
        Me.cmbchallanid.DataSource = Cbtable
        Me.cmbchallanid.DisplayMember = "ChallanNumb"
        Me.cmbchallanid.ValueMember = "ChallanID"

    End Sub
End Class
