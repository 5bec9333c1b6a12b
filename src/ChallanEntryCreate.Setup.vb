Partial Public Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time the window handle is created, a class-style bit is OR-ed onto the base parameters,
    ''' so the base class styles stay set.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    '*********User ID********
    Public Property PassedText() As String
        Set(ByVal value As String)
            ' Setting the user ID also writes it into txtUsrId, which is where the permission
            ' checks and loadcombo read it, so set this before the form loads.
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
        Get
            Return _passedText
        End Get
    End Property
    '*********Company ID********
    Public Property PassedcompText() As String
        Set(ByVal value As String)
            ' The company ID is mirrored into txtofficeid, which the party, stock and save queries
            ' all take as their company filter.
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
        Get
            Return _PassedCompText
        End Get
    End Property
 
    ''' <summary>
    ''' Despite its name this handles KeyDown, and it acts only on Enter or Tab.
    ''' </summary>
    Private Sub cmbpartyid_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbpartyid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                ' A party must match by exact name within the current company. Quotes are doubled
                ' so the name stays one SQL literal.
                If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
                    Dim dtp As DataTable = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "' and Companyid=" & txtofficeid.Text)
                    ' The party is selected by its ID from the first matching row, and its
                    ' address, contact, state, state code and GST number are copied into the form.
                    cmbpartyid.SelectedValue = dtp.Rows(0)("SellerPartyID")
                    txtpartyaddress.Text = dtp.Rows(0).Item("PartyAddress").ToString()
                    txtcontactno.Text = dtp.Rows(0).Item("PartyContactNo").ToString()
                    cmbstate.Text = dtp.Rows(0).Item("PartyState").ToString()
                    txtstatecode.Text = dtp.Rows(0).Item("StateCode").ToString()
                    txtgstno.Text = dtp.Rows(0).Item("PartyGSTNo").ToString()
                    cmbstate_AfterUpdate(Nothing, e)

                    Dim SalesSum As Double = 0
                    Dim TotalSumpaidamt As Double = 0
                    Dim sumval As Double = 0
                    ' Outstanding is worked out only when the party has receipts, and otherwise
                    ' shows 0.00.
                    Dim strSQL As String = "select count(SellerPartyid) FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                    If db.SelectData(strSQL) > 0 Then
                        Dim dtOutstanding As DataTable
                        strSQL = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                        strSQL = strSQL & " FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                        dtOutstanding = cmn.load_datatable(strSQL)
                        If dtOutstanding.Rows.Count > 0 Then
                            ' Outstanding is grand total minus paid plus discount. For example, a
                            ' total of 1000 with 600 paid and 50 discount gives 350.
                            SalesSum = dtOutstanding.Rows(0)("SumOfGrandtotalAmount").ToString() - (Val(dtOutstanding.Rows(0)("SumOfPaidAmount").ToString()) + Val(dtOutstanding.Rows(0)("SumOfDiscountAmt").ToString()))
                        End If

                        sumval = SalesSum

                        txtoutstanding.Text = Format(Val(sumval), "0.00")
                    Else
                        sumval = Val(0)
                        txtoutstanding.Text = Format(Val(sumval), "0.00")
                    End If
                Else
                    ' An unknown name only sets newparty to -1 and fills nothing. clearall resets
                    ' the flag to 0.
                    newparty = -1
                End If
        End Select
    End Sub

    Private Sub cmbprodname_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbprodname.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbprodname.Text <> "" Then
                    Dim strProductSQL As String
                    ' The text must equal the combo's display string "ProductName - ItemName -
                    ' ProductCompanyName - GroupName", built the same way as in loadcombo, and the
                    ' product must be active (YNActive = -1). For example, "Soap - Bar - Maker -
                    ' Toiletries".
                    strProductSQL = "SELECT count(MainProductID) From ProductMaster WHERE (ProductName +" & Chr(34) & " - " & Chr(34) & "+ ItemName +" & Chr(34) & " - " & Chr(34) & "+ ProductCompanyName +" & Chr(34) & " - " & Chr(34) & "+ GroupName) ='" & cmbprodname.Text.Replace("'", "''") & "' and YNActive=-1"
                    If db.SelectData(strProductSQL) > 0 Then
                        strProductSQL = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                        strProductSQL = strProductSQL & " ProductID, ProductItemID, YNActive, BenchMark"
                        strProductSQL = strProductSQL & " From ProductMaster"
                        ' Once the text check passes, the details are read by the combo's
                        ' SelectedValue, not by the typed text.
                        strProductSQL = strProductSQL & " WHERE MainProductID=" & cmbprodname.SelectedValue
                        strProductSQL = strProductSQL & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                        Dim dt As DataTable = cmn.load_datatable(strProductSQL)
                        txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString()
                        txtgroupid.Text = dt.Rows(0).Item("GroupID").ToString()
                        txtcompid.Text = dt.Rows(0).Item("ProductCompanyID").ToString()
                        txtproductid.Text = dt.Rows(0).Item("ProductID").ToString()
                        txtproditmid.Text = dt.Rows(0).Item("ProductItemID").ToString()
                        txtprodmainid.Text = dt.Rows(0).Item("MainProductID").ToString()
                        ' Stock is looked up with the same six keys that insrtstock uses: office,
                        ' the selected godown, group, product company, product and item.
                        strProductSQL = "Select count(StockID) from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                        strProductSQL = strProductSQL & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                        If db.SelectData(strProductSQL) > 0 Then
                            strProductSQL = "Select StockValue from StockMain where Companyid=" & txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                            strProductSQL = strProductSQL & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                            ' StockValue is held in an Integer, so a fractional stock is rounded
                            ' to a whole number for display.
                            Dim CurrentStock As Integer = db.SelectData(strProductSQL)
                            txtcurrstock.Text = CurrentStock
                            txtcurrstock.BackColor = Color.White

                        Else
                            MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
                            txtcurrstock.Text = ""
                            ' A product with no StockMain row for this godown gets an empty
                            ' current stock with a red background.
                            txtcurrstock.BackColor = Color.Red
                        End If
                    Else
                        MsgBox("Product has to be taken from List")
                    End If
                End If
                ' Focus moves on to quantity after Enter or Tab whether or not the product was
                ' found.
                txtqty.Focus()
        End Select
    End Sub

    Private Sub txtqty_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtqty.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                btnAdd.Focus()
        End Select
    End Sub

    Private Sub ChallanEntryCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moduleid is set to 23 before any permission check, and btnsubmit uses the same module
        ' ID.
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader()
        Moduleid = 23
        ' Any one of actions 1 to 4 lets the form open, but saving in btnsubmit needs action 1.
        ' With Or, all four permission queries run every time.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then

            loadcombo()
            clearall()
            getorderno()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            Call btnclose_Click(Nothing, e)
        End If
       
    End Sub

    ''' <summary>
    ''' btnsubmit calls this after every save attempt, so the form is reset for a new challan
    ''' whether or not the save succeeded.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        loadcombo()
        clearall()
        getorderno()
    End Sub

    ''' <summary>
    ''' After closing, the user and company IDs are passed back to MainFrm before it is shown.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ''' <summary>
    ''' clearitmadd, the newparty reset, the blanking and the grid clear each run twice, with
    ''' loadcombo in between. GroupBox2 is blanked only in the second pass.
    ''' </summary>
    Private Sub clearall()
        clearitmadd()
        newparty = 0

        Call cmn.Blank(GroupBox1)
        Call cmn.Blank(GroupBox3)
        Call cmn.Blank(GroupBox5)

        DataGridView.Rows.Clear()
        loadcombo()
        clearitmadd()
        newparty = 0

        Call cmn.Blank(GroupBox1)
        Call cmn.Blank(GroupBox3)
        Call cmn.Blank(GroupBox5)
        Call cmn.Blank(GroupBox2)
        DataGridView.Rows.Clear()

        ' Order and despatch dates default to today in the short date format.
        dtorderdate.Text = FormatDateTime(Now, vbShortDate)
        dtdespatcheddate.Text = FormatDateTime(Now, vbShortDate)
        ' The counter labels are reset here because blanking the text boxes may not raise the
        ' handlers that update them.
        Label38.Text = "Maximum 250 Characters"
        Label38.ForeColor = Color.Black
        Label39.Text = "Maximum 250 Characters"
        Label39.ForeColor = Color.Black

    End Sub

    Private Sub txtdisclaimer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdisclaimer.TextChanged
        Dim remLength As Integer = 0
        Dim usedlength As Integer = 0
        usedlength = Val(txtdisclaimer.Text.Length)
        ' Remaining is 250 minus the length. For example, 260 characters gives -10 in red. Going
        ' over the limit only changes the label and does not stop typing.
        remLength = 250 - usedlength
        If remLength >= 0 Then
            Label38.Text = "Characters Remaining :" & CStr(remLength)
            Label38.ForeColor = Color.Black
        Else
            Label38.Text = "Characters Remaining :" & CStr(remLength)
            Label38.ForeColor = Color.Red
        End If
    End Sub

    Private Sub txtwarranty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtwarranty.TextChanged
        Dim remLength As Integer = 0
        Dim usedlength As Integer = 0
        usedlength = Val(txtwarranty.Text.Length)
        ' Same 250-character countdown as the disclaimer, shown on Label39.
        remLength = 250 - usedlength
        If remLength >= 0 Then
            Label39.Text = "Characters Remaining :" & CStr(remLength)
            Label39.ForeColor = Color.Black
        Else
            Label39.Text = "Characters Remaining :" & CStr(remLength)
            Label39.ForeColor = Color.Red
        End If
    End Sub

    Private Sub txtwarranty_AFterUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwarranty.LostFocus
        ' Leaving the warranty box always sends focus to the godown combo, whichever way focus
        ' left.
        cmbgodownid.Focus()
    End Sub

    Private Sub clearitmadd()
        txtprdtyp.Text = ""
        cmbprodname.Text = ""
        txtgroupid.Text = ""
        txtcompid.Text = ""
        txtproductid.Text = ""
        txtproditmid.Text = ""
        txtprodmainid.Text = ""
        txtqty.Text = ""
        btnAdd.Text = "Add"
    End Sub

    Private Sub loadcombo()
        Dim strMainProductSQL As String

        ' CInt needs txtUsrId to hold a number, so PassedText must be set before this runs. User
        ' ID 1 sees parties of all companies, and every other user sees only the current
        ' company's.
        If CInt(txtUsrId.Text) = 1 Then   'For admin user all records will be shown
            strMainProductSQL = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        Else
            strMainProductSQL = "Select SellerPartyID, PartyName from SellerPartyMaster where Companyid =" & txtofficeid.Text & " order by PartyName"

        End If

        Dim dtParty As DataTable = cmn.load_datatable(strMainProductSQL)
        cmbpartyid.DataSource = dtParty
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        ' Clearing Text after binding leaves no party shown, so the user has to type or pick one.
        cmbpartyid.Text = ""


        ' Chr(34) puts double-quoted " - " literals into the SQL so the display name matches the
        ' string that cmbprodname_TextChanged compares against.
        strMainProductSQL = "SELECT MainProductID, (ProductName +" & Chr(34) & " - " & Chr(34) & "+ ItemName +" & Chr(34) & " - " & Chr(34) & "+ ProductCompanyName +" & Chr(34) & " - " & Chr(34) & "+ GroupName) AS ProdName"
        strMainProductSQL = strMainProductSQL & " From ProductMaster"
        ' Only active products are listed, which is the same filter the product lookup applies.
        strMainProductSQL = strMainProductSQL & " WHERE YNActive = -1"
        strMainProductSQL = strMainProductSQL & " ORDER BY (ProductName +" & Chr(34) & " - " & Chr(34) & "+ ItemName +" & Chr(34) & " - " & Chr(34) & "+ ProductCompanyName +" & Chr(34) & " - " & Chr(34) & "+ GroupName)"
        Dim dt As DataTable = cmn.load_datatable(strMainProductSQL)
        cmbprodname.DataSource = dt
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        cmbprodname.Text = ""

        ' Godowns are not filtered by company.
        Dim dtGodown As DataTable = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dtGodown
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"
        cmbgodownid.Text = ""

    End Sub
End Class
