' Builds a sale entry form fed by challans not yet turned into sales. On load it checks the user's
' rights for module 12. If allowed, it resets the inputs, fills the lookup combos from the
' database and generates the next cash memo number. The user and office ids arrive through
' PassedText and PassedcompText, which copy them into text boxes; Load and the party lookup read
' those boxes, so both properties must be set before the form loads. Closing hands the ids back to
' MainFrm and shows it.
Partial Public Class CreateSale_Challan
    Inherits System.Windows.Forms.Form

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The CS_NOCLOSE class style disables the window's close button, so the form is
            ' normally left through btnclose, which restores MainFrm.
            Const CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' The value is mirrored into txtUsrId because the permission checks in Load read the
            ' text box, not the field.
            txtUsrId.Text = _passedText

        End Set
    End Property
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value

            ' txtofficeid becomes the Companyid filter in the party lookup, where CLng throws if
            ' the text is not numeric.
            txtofficeid.Text = _PassedCompText

        End Set
    End Property
    Private Sub CreateSale_Challan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader()
        Moduleid = 12
        ' Access is granted if any of permission types 1 to 4 returns -1 (True). Because Or does
        ' not short-circuit, all four queries always run.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            clearall()
            loadcombo()
            getorderno()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' Denied users go through the close handler, which closes this form and returns the
            ' ids to MainFrm.
            btnclose_Click(Nothing, e)

        End If

    End Sub
  
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        clearall()
        loadcombo()
        getorderno()
    End Sub
    Private Sub clearall()
        clearitmadd()

        rdbtnperc.Checked = True
        txtdiscfig.Text = CStr(0)
        txtgstpercfull.Text = ""
        txtdiscamt.Text = CStr(0)
        cmn.Blank(GroupBox1)
        cmn.Blank(GroupBox3)
        cmn.Blank(GroupBox5)
        DataGridView.Rows.Clear()
        txtsaletotalvalue.Text = Format(Val(0), "0.00")
        txtpayableamt.Text = Format(Val(0), "0.00")
        txtamountpaid.Text = Format(Val(0), "0.00")
        txtbalanceamt.Text = Format(Val(0), "0.00")

        loadcombo()

        dblclick = -1
    End Sub
  
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' These lines still run after Close, so MainFrm receives the ids and is shown even when
        ' the form closes on denied permission.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text

        MainFrm.Show()
    End Sub
    
    Private Sub loadcombo()
        Dim dt, dtprintname, dt1 As DataTable

        Dim sSQLstate As String = "Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName"
        dt1 = cmn.load_datatable(sSQLstate)
        cmbpartyid.DataSource = dt1
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        cmbpartyid.Text = ""

        ' Only challans with YNSaleCreated=0 are listed, meaning those without a sale yet.
        sSQLstate = " SELECT ChallanID, ChallanMemoNumb fROM ChallanTableMain where YNSaleCreated=0 order by ChallanMemoNumb"
        cmbsaleid.DataSource = cmn.load_datatable(sSQLstate)
        cmbsaleid.DisplayMember = "ChallanMemoNumb"
        cmbsaleid.ValueMember = "ChallanID"

        sSQLstate = "SELECT MainProductID, (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) AS ProdName"
        sSQLstate += " From ProductMaster"
        sSQLstate += " WHERE YNActive = -1 "
        sSQLstate += " ORDER BY (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName)"

        dtprintname = cmn.load_datatable(sSQLstate)


        cmbprodname.DataSource = dtprintname
        ' DisplayMember "Prodname" refers to the ProdName alias built in the query above.
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        cmbprodname.Text = ""


        dt = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dt
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"

        sSQLstate = "Select IGSTTaxPerc, IGSTTaxID from IGSTMASTER where Active=-1 order by IGSTTaxID"
        cmbigstid.DataSource = cmn.load_datatable(sSQLstate)
        cmbigstid.DisplayMember = "IGSTTaxPerc"
        cmbigstid.ValueMember = "IGSTTaxID"

    End Sub
    ''' <summary>
    ''' Despite its name, this handler runs on LostFocus. It fills the party details from whatever
    ''' name was typed or picked.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        ' Single quotes are doubled so that a name like O'Neil stays a valid SQL string literal.
        Dim partyName As String = Replace(cmbpartyid.Text, "'", "''")
        ' The count check ensures dt.Rows(0) exists below, and it limits matches to the current
        ' office's company.
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & partyName & "' and Companyid=" & txtofficeid.Text) > 0 Then
            Dim dt As DataTable

            dt = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" + partyName & "' and Companyid=" & CLng(txtofficeid.Text).ToString() & "")

            cmbpartyid.SelectedValue = dt.Rows(0)("SellerPartyID")
            txtpartyaddress.Text = dt.Rows(0)("PartyAddress").ToString()
            txtcontactno.Text = dt.Rows(0)("PartyContactNo").ToString()
            cmbstate.Text = dt.Rows(0)("PartyState").ToString()
            txtstatecode.Text = dt.Rows(0)("StateCode").ToString()
            txtgstno.Text = dt.Rows(0)("PartyGSTNo").ToString()


        End If

    End Sub
    Private Sub getorderno()
        Dim id_nos As Integer
        id_nos = db.getBillnumber(1)
        Dim year As Integer
        ' Years are counted from April. A sale date in month 2 of year Y gives Y-1, while month 5
        ' of year Y gives Y.
        If DateAndTime.Month(Convert.ToDateTime(dtsaledate.Text)) > 3 Then
            year = DateAndTime.Year(Convert.ToDateTime(dtsaledate.Text))
        Else
            year = DateAndTime.Year(Convert.ToDateTime(dtsaledate.Text)) - 1
        End If
        ' For example, a bill number of 42 gives "Y/prefix/0042". The "0000" format pads to at
        ' least four digits and does not truncate longer numbers.
        txtcashmemno.Text = CStr(year) & "/" + db.getprefix(1) + "/" + Format(Val(id_nos), "0000")

    End Sub

End Class
