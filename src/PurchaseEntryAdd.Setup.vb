' Sets up the purchase entry form: it checks the user's access, fills the lookup combo boxes,
' issues a purchase bill number and works out one item's tax and line total. The caller passes the
' user ID and office ID through PassedText and PassedcompText, and Load reads both from their text
' boxes, so they must be set before the form is shown. LostFocus handlers on the party and IGST
' combos fill in party details and recalculate the item. Cancel resets the form and issues a fresh
' number, and close hands both IDs back to MainFrm.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim MyCp As CreateParams = MyBase.CreateParams
            ' &H200 is the Win32 CS_NOCLOSE class style, which disables the window's Close
            ' command, so the form is normally left through btnclose.
            MyCp.ClassStyle = MyCp.ClassStyle Or &H200
            Return MyCp
        End Get
    End Property
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            ' The value is copied into txtUsrId because Load and btnclose read the user ID from
            ' that text box, not from the field.
            txtUsrId.Text = _passedText
        End Set
    End Property
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            ' The value is copied into txtofficeid because loadcombo filters parties by Val of
            ' this text box, so it must be set before Load runs.
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private Sub PurchaseEntryAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader()
        Moduleid = 11
        ' Module 11 is opened if any one of permission kinds 1 to 4 returns -1. Otherwise the user
        ' is told and the form closes straight back to MainFrm.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            loadcombo()
            getorderno()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' The IDs are read from the text boxes after Close, so MainFrm gets the same user and
        ' office it passed in.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        ' The form is returned to its starting state: the entry fields are cleared, the lists are
        ' reloaded and a new bill number is taken.
        clearall()
        loadcombo()
        getorderno()
    End Sub
    Private Sub clearall()
        clearitmadd()
        cmn.Blank(GroupBox1)
        cmn.Blank(GroupBox2)
        ' The invoice date goes back to the system date instead of being left blank.
        dtinvdate.Text = dtsystemdate.Text
        DataGridView.Rows.Clear()
        txtpurchtotalvalue.Text = ""
    End Sub
    Private Sub clearitmadd()
        txtgroupid.Text = ""
        txtcompid.Text = ""
        txtproductid.Text = ""
        txtproditmid.Text = ""
        txtprodmainid.Text = ""
        cmbprodname.Text = ""
        txtqty.Text = ""
        ' The totals and tax amounts are reset to 0 rather than to empty text.
        txtitmtotal.Text = 0
        txtigstamt.Text = 0
        txtsgstamt.Text = 0
        txtcgstamt.Text = 0

        txtunitprice.Text = ""
        txtmrp.Text = ""

        cmbprodname.Text = ""
        ' The button caption goes back to "Add", ending any edit of an existing grid row.
        btnAdd.Text = "Add"
        chkYNIGST.Checked = False
        cmbprodname.Focus()

    End Sub
    Private Sub loadcombo()
        Dim dt As DataTable
        Dim pdt As DataTable
        ' Only parties of the current office are listed. Val turns an empty or non-numeric office
        ' ID into 0.
        pdt = cmn.load_datatable("Select PurchasePartyID, PartyName from PurchasePartyMaster where CompanyID =" & Val(txtofficeid.Text) & " order by PartyName")
        cmbpartyid.DataSource = pdt
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "PurchasePartyID"
        ' The party and product combos start with empty text, so nothing is preselected until the
        ' user picks or types.
        cmbpartyid.Text = ""

        Dim pdet As DataTable
        Dim sqlstring2 As String
        ' Each product is shown as its name, item, company and group joined by " - ". Only active
        ' products (YNActive = -1) are listed.
        sqlstring2 = "SELECT MainProductID, (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) AS ProdName"
        sqlstring2 = sqlstring2 & " From ProductMaster"
        sqlstring2 = sqlstring2 & " WHERE YNActive = -1 "
        sqlstring2 = sqlstring2 & " ORDER BY (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName)"

        pdet = cmn.load_datatable(sqlstring2)
        cmbprodname.DataSource = pdet
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        cmbprodname.Text = ""

        dt = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dt
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"

        Dim sqlstring As String
        ' Only active IGST rates are listed, with the percentage as the visible text.
        sqlstring = "Select IGSTTaxPerc, IGSTTaxID from IGSTMASTER where Active=-1 order by IGSTTaxID"
        cmbigstid.DataSource = cmn.load_datatable(sqlstring)
        cmbigstid.DisplayMember = "IGSTTaxPerc"
        cmbigstid.ValueMember = "IGSTTaxID"


    End Sub
    Private Sub getorderno()
        Dim billnum As Integer
        billnum = db.getBillnumber(2)
        Dim invyear As Integer
        Dim fromyear As Integer
        ' The year runs from April. A sale date in any month after March keeps its own year, while
        ' January to March uses the previous year. The year comes from dtsaledate, not dtinvdate.
        If Month(Convert.ToDateTime(dtsaledate.Text)) > 3 Then
            fromyear = Year(Convert.ToDateTime(dtsaledate.Text))
            invyear = fromyear
        Else
            fromyear = Year(Convert.ToDateTime(dtsaledate.Text))
            invyear = fromyear - 1
        End If
        ' For example, bill number 7 with prefix P gives invyear/P/0007. The number is padded to
        ' four digits.
        txtcashmemno.Text = CStr(invyear) + "/" + db.getprefix(2) + "/" + Format(Val(billnum), "0000")

    End Sub
    ''' <summary>
    ''' This runs on LostFocus despite its name. A typed party name is matched exactly, with quotes
    ''' doubled. If no party matches, the address and number fields are left as they were.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        Dim dt As DataTable
        If cmbpartyid.Text <> "" And db.SelectData("Select count(PurchasePartyID) from PurchasePartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "'") > 0 Then
            dt = cmn.load_datatable("Select * from PurchasePartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "'")
            cmbpartyid.SelectedValue = dt.Rows(0)("PurchasePartyID")
            txtpartyaddress.Text = dt.Rows(0)("PartyAddress").ToString()
            txtcontactno.Text = dt.Rows(0)("PartyContactNo").ToString()
            txtmobileno.Text = dt.Rows(0)("PartyMobileNo").ToString()
            txtvatno.Text = dt.Rows(0)("PartyVatNo").ToString()
            txtgstno.Text = dt.Rows(0)("PartyGSTNo").ToString()
        End If
    End Sub
    Private Sub cmbigstid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbigstid.LostFocus
        ' A rate above 0 sets the IGST flag only if it exists as an active master rate. A zero,
        ' empty or unknown rate clears the flag, so itemcalc falls back to the CGST and SGST
        ' split.
        If Val(cmbigstid.Text) > 0 Then
            If db.SelectData("Select count(IGSTTaxPerc) from igstmaster where IGSTTaxPerc=" & Str(Val(cmbigstid.Text)) & " and Active=-1") > 0 Then
                chkYNIGST.Checked = True
            Else
                MsgBox("This IGST Does not exist in Master")
                chkYNIGST.Checked = False
            End If
        Else
            chkYNIGST.Checked = False
        End If
        itemcalc()
    End Sub
    Private Sub itemcalc()
        Dim Val1 As Double
        Dim CGSTVal As Double
        Dim SGSTVal As Double
        Dim IGSTVal As Double
        Dim TValue As Double
        ' Nothing is recalculated unless verify() returns 0.
        If verify() = 0 Then
            TValue = 0
            CGSTVal = 0
            SGSTVal = 0
            IGSTVal = 0
            Val1 = 0
            Val1 = Val(txtqty.Text) * Val(txtunitprice.Text)
            If chkYNIGST.Checked = False Then
                ' Without IGST, the full GST rate is split equally. For example, quantity 2 at
                ' price 50 gives 100, and 18% GST gives 9% each: CGST 9 plus SGST 9, for a total
                ' of 118.
                txtcgstperc.Text = Val(txtgstpercfull.Text) / 2
                txtsgstperc.Text = Val(txtgstpercfull.Text) / 2
                SGSTVal = Val1 * Val(txtsgstperc.Text) / 100
                CGSTVal = Val1 * Val(txtcgstperc.Text) / 100
                IGSTVal = 0
                txtigstamt.Text = IGSTVal
                ' Each tax amount is rounded to 3 decimals, and only the final line total is
                ' rounded to 2.
                SGSTVal = Math.Round(SGSTVal, 3)
                CGSTVal = Math.Round(CGSTVal, 3)
                txtsgstamt.Text = SGSTVal
                txtcgstamt.Text = CGSTVal
                Val1 = Math.Round(Val1, 3)
                Val1 = Val1 + SGSTVal + CGSTVal + IGSTVal
                Val1 = Math.Round(Val1, 2)
            Else
                txtcgstperc.Text = 0
                txtsgstperc.Text = 0
                SGSTVal = 0
                CGSTVal = 0
                ' With IGST, the whole tax uses the rate typed in cmbigstid, and CGST and SGST
                ' stay at 0. For example, 100 at 12% gives an IGST of 12 and a total of 112.
                IGSTVal = Val1 * (cmbigstid.Text / 100)
                IGSTVal = Math.Round(IGSTVal, 3)
                txtigstamt.Text = IGSTVal
                Val1 = Math.Round(Val1, 3)
                Val1 = Val1 + SGSTVal + CGSTVal + IGSTVal
                Val1 = Math.Round(Val1, 2)
            End If
            txtitmtotal.Text = Val1
        End If

    End Sub
End Class
