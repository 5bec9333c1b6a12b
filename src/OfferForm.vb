''' <summary>
''' Maintains bundle offer settings in BundleOfferSettings, each a product, an offer type, a
''' criteria quantity, a quantity and an optional discount. Load checks permissions, fills the
''' product list and the grid, then resets the entry panel. Double-clicking a grid row copies its
''' values into the panel and switches it to update mode. The add button then inserts or updates
''' according to that mode, and afterwards resets the panel and reloads the grid. The chk field
''' carries the mode between these handlers.
''' </summary>
Public Class OfferForm
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' 1 while the panel holds a new offer, 2 after a grid row has been loaded for editing;
    ''' btnadd_Click picks insert or update by it and also passes it as the permission level.
    ''' </summary>
    Dim chk As Integer
    Dim Moduleid As Integer = 0

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs bit &H200 into the window class style from the base parameters and keeps the
            ' other bits as they are.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The id is copied into txtUsrId, which every permission check reads, so it has to be set
    ''' before Show runs Load.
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
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub OfferForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 1
        Moduleid = 5 'Offer Settings
        Me.Text = db.getheader
        ' Or does not short-circuit, so all four levels are queried, and any one of them opens the
        ' form. Without any of them the form closes and MainFrm is shown again.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loadcombo()
            Call loaddata()
            Call btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Private Sub loadcombo()
        With cmbfullproduct
            .DisplayMember = "ProdName"
            .ValueMember = "MainProductID"
            ' Only active products are listed (Yes/No stored as -1), each under a name joined from
            ' group, company, product and item.
            .DataSource = cmn.load_datatable("SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName From ProductMaster WHERE YNActive = -1 order by GroupName, ProductCompanyName, ProductName, ItemName")
        End With
    End Sub

    ''' <summary>
    ''' Returns 0 when the entry is usable and -1 otherwise, and reports only the first check that
    ''' fails. Val turns blank or non-numeric text into 0, so a criteria quantity of "abc" fails the
    ''' third check.
    ''' </summary>
    Private Function Verify()
        Verify = 0
        If cmbfullproduct.SelectedIndex < 0 Then
            MsgBox("Product has to be taken from List", MsgBoxStyle.Information, "Trader")
            Verify = -1
        ElseIf cmboffertype.SelectedIndex < 0 Then
            MsgBox("Please select an Offer Type", MsgBoxStyle.Information, "Trader")
            Verify = -1
        ElseIf Val(txtcriteriaqty.Text) <= 0 Then
            MsgBox("Criteria Quantity Cannot be blank", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If
    End Function

    Sub loaddata()
        Dim dt As DataTable
        Dim r As Integer
        Dim sql As String
        DataGridView.Rows.Clear()
        ' The grid is filled only for users holding level 4; other users see it empty but can
        ' still add.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            sql = "Select OfferSettingsID, BundleOfferSettings.MainProductID, TypeofOfferID, OfferType, CriteriaQty, Quantity, YNDiscount, DiscountPerc, BundleOfferSettings.YNACtive,"
            sql = sql & " (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName"
            sql = sql & " from BundleOfferSettings inner join ProductMaster on BundleOfferSettings.MainProductID = ProductMaster.MainProductID order by OfferSettingsID"
            dt = cmn.load_datatable(sql)
            For r = 0 To dt.Rows.Count - 1
                With dt.Rows(r)
                    ' DataGridView_CellDoubleClick relies on this cell order: 0 is a serial
                    ' number, 3 to 7 are the editable values, 8 is the offer id, 9 the product id
                    ' and 10 the offer type id. CBool reads the stored -1/0 text, so -1 shows as
                    ' Yes.
                    DataGridView.Rows.Add(r + 1, .Item("ProdName").ToString, .Item("OfferType").ToString, .Item("CriteriaQty").ToString, .Item("Quantity").ToString, _
                        IIf(CBool(.Item("YNDiscount").ToString), "Yes", "No"), .Item("DiscountPerc").ToString, IIf(CBool(.Item("YNACtive").ToString), "Yes", "No"), _
                        .Item("OfferSettingsID").ToString, .Item("MainProductID").ToString, .Item("TypeofOfferID").ToString)
                End With
            Next
        End If
    End Sub

    Private Sub DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellDoubleClick
        If e.RowIndex >= 0 Then
            If MsgBox("Do You want to Edit selected Record ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                chk = 2
                With DataGridView.Rows(e.RowIndex)
                    ' The product is locked while editing, so an update keeps the offer's product.
                    cmbfullproduct.SelectedValue = CInt(.Cells(9).Value)
                    cmbfullproduct.Enabled = False
                    ' Offer type ids are stored as combo index + 1 (see btnadd_Click), so id 3
                    ' selects index 2.
                    cmboffertype.SelectedIndex = CInt(.Cells(10).Value) - 1
                    txtcriteriaqty.Text = .Cells(3).Value.ToString
                    txtqty.Text = .Cells(4).Value.ToString
                    chkdiscount.Checked = (.Cells(5).Value.ToString = "Yes")
                    txtdiscperc.Text = .Cells(6).Value.ToString
                    chkactive.Checked = (.Cells(7).Value.ToString = "Yes")
                    txtofferid.Text = .Cells(8).Value.ToString
                End With
                btnadd.Text = "Update"
            End If
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        cmn.Blank(GroupBox1)
        cmbfullproduct.SelectedIndex = -1
        cmbfullproduct.Enabled = True
        cmboffertype.SelectedIndex = -1
        chkdiscount.Checked = False
        chkactive.Checked = True
        btnadd.Text = "Add"
        chk = 1
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If Verify() = 0 Then
            ' chk doubles as the permission level: 1 for adding, 2 for updating.
            If db.GetPermission(Me.txtUsrId.Text, Moduleid, chk) = -1 Then
                If chk = 1 Then
                    Dim MaxID As Integer = 0
                    ' A new id is one past the current maximum, or 1 when the table is empty; with
                    ' ids 1, 2 and 5 the next id is 6.
                    If db.SelectData("Select count(*) from BundleOfferSettings") = 0 Then
                        MaxID = 1
                    Else
                        MaxID = db.SelectData("Select max(OfferSettingsID) as mid from BundleOfferSettings") + 1
                    End If
                    ' The offer row also stores the product's group, company, product and item
                    ' ids, read from ProductMaster by the selected product id.
                    Dim dt As DataTable = cmn.load_datatable("Select GroupID, ProductCompanyID, ProductID, ProductItemID from ProductMaster where MainProductID=?", New List(Of Object) From {cmbfullproduct.SelectedValue})
                    With dt.Rows(0)
                        If db.insrtOffers(MaxID, cmbfullproduct.SelectedValue, .Item("GroupID"), .Item("ProductCompanyID"), .Item("ProductID"), .Item("ProductItemID"), cmboffertype.SelectedIndex + 1, cmboffertype.Text, _
                                          Val(txtcriteriaqty.Text), Val(txtqty.Text), IIf(chkdiscount.Checked, -1, 0), Val(txtdiscperc.Text), IIf(chkactive.Checked, -1, 0), txtUsrId.Text, dttransdate.Text) = 0 Then
                            MsgBox("Offer Saved Successfully", MsgBoxStyle.Information, "Trader")
                        End If
                    End With
                Else
                    If db.updtOffers(txtofferid.Text, cmbfullproduct.SelectedValue, cmboffertype.SelectedIndex + 1, cmboffertype.Text, Val(txtcriteriaqty.Text), Val(txtqty.Text), _
                                     IIf(chkdiscount.Checked, -1, 0), Val(txtdiscperc.Text), IIf(chkactive.Checked, -1, 0), txtUsrId.Text, dttransdate.Text) = 0 Then
                        MsgBox("Offer Updated Successfully", MsgBoxStyle.Information, "Trader")
                    End If
                End If
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                ' A denied save keeps the entered values. Every other outcome resets the panel and
                ' reloads the grid.
                Exit Sub
            End If
            Call btncancel_Click(Nothing, e)
            loaddata()
        End If
    End Sub
End Class
