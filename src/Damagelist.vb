''' <summary>
''' Lists damaged stock entries between two dates, optionally for one product, with a total
''' quantity. Load needs permission kind 4, fills the product combo from active products and resets
''' the form. Show rechecks the permission and builds a query whose filter clauses and parameters
''' are added together. It then fills the grid, turning each row's office, godown and creator ids
''' into names.
''' </summary>
Public Class Damagelist
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Private _passedText As String
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
    End Property
    Private _PassedCompText As String
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub Damagelist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Damage Listing"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' CInt makes a non-numeric user id throw here, before any permission lookup.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            ' Only products with YNActive = -1 are listed, each labelled group - company - product
            ' - item.
            cmn.load_comboAll("SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName From ProductMaster WHERE YNActive = -1 ORDER BY GroupName, ProductCompanyName, ProductName, ItemName", cmbproductid, "ProdName", "MainProductID")
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        txttotqty.Text = ""
        ' Resets the product choice to the first combo entry.
        cmbproductid.SelectedIndex = 0
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim tot As Double = 0

        ' Here the test is inverted: any result other than -1 means no permission, so the form
        ' closes before anything is queried.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        DataGridView.Rows.Clear()
        txttotqty.Text = ""
        ' The date is formatted as dd/MM/yyyy only for display; the filters below compare the
        ' unformatted DamageEntryDate.
        str = "SELECT DamageTableDetail.CompanyID, DamageMemoNo, format(DamageEntryDate,""dd/MM/yyyy"") as DamageEntryDate1, GodownID, (ProductName +"" - ""+ ItemName) AS ProdName,"
        str = str & " Quantity, Naration, DamageTableMain.CreatedBy"
        str = str & " FROM (DamageTableMain INNER JOIN DamageTableDetail ON DamageTableMain.DamageID = DamageTableDetail.DamageID)"
        ' Products are matched on all four key parts, so a detail row appears only when group,
        ' company, product and item all match.
        str = str & " INNER JOIN ProductMaster ON (DamageTableDetail.GroupID = ProductMaster.GroupID AND DamageTableDetail.ProductCompanyID = ProductMaster.ProductCompanyID"
        str = str & " AND DamageTableDetail.ProductID = ProductMaster.ProductID AND DamageTableDetail.ProductItemID = ProductMaster.ProductItemID)"
        str = str & " WHERE DamageEntryDate >= ? and DamageEntryDate <= ?"
        ' Parameters are positional, so each filter adds its value right after its clause, in
        ' placeholder order.
        pars.Add(dtfromdate.Value.Date) : pars.Add(dttodate.Value.Date)
        ' DamageTableMain has no office; it is on the detail rows.
        If CInt(txtUsrId.Text) <> 1 Then str = str & " AND DamageTableDetail.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        ' Any combo text other than All filters on the selected MainProductID.
        If cmbproductid.Text <> "All" Then str = str & " AND MainProductID = ?" : pars.Add(Val(cmbproductid.SelectedValue))
        ' Sorted by date, then memo number, then SLNO within a memo.
        str = str & " ORDER BY DamageEntryDate, DamageMemoNo, SLNO"
        dt = cmn.load_datatable(str, pars)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r As DataRow = dt.Rows(i)
                ' Office, godown and creator ids are each turned into names by a separate lookup
                ' for every row.
                Dim row As String() = New String() {i + 1, db.getcompname(r("CompanyID").ToString), r("DamageMemoNo").ToString, r("DamageEntryDate1").ToString, db.getGodown(r("GodownID").ToString), _
                    r("ProdName").ToString, r("Quantity").ToString, r("Naration").ToString, db.getloginname(r("CreatedBy").ToString)}
                ' Quantities are added with Val, so a blank quantity counts as 0; for example, 2,
                ' 3.5 and a blank give 5.50.
                tot = tot + Val(r("Quantity").ToString)
                DataGridView.Rows.Add(row)
            Next
            txttotqty.Text = Format(Val(tot), "0.00")
        Else
            MsgBox("No Damage Records Found", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
