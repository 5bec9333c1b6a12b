''' <summary>
''' Lists stock per office, godown and product, with a grand total of the stock values. The caller
''' sets PassedText and PassedcompText (the user and office IDs) before the form loads. Load checks
''' permission code 4 on the Stock Summary module, fills the godown and product lists and resets the
''' filters. Show rebuilds a parameterized query from the filters, fills the grid row by row and
''' sums StockValue into txttotqty. Close hands both IDs back to MainFrm.
''' </summary>
Public Class Stock_SummShort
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

    Private Sub Stock_SummShort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Stock Summary"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' txtUsrId must already hold a numeric user ID, set through PassedText before Load runs.
        ' CInt of a blank or non-numeric text throws InvalidCastException. Code 4 is checked here
        ' and again on each Show.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            cmn.load_comboAll("Select GodownID, GodownName from GodownMaster order by GodownName", cmbgodownid, "GodownName", "GodownID")
            cmn.load_comboAll("SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName From ProductMaster WHERE YNActive = -1 ORDER BY GroupName, ProductCompanyName, ProductName, ItemName", cmbproductid, "ProdName", "MainProductID")
            ' Clears the grid and the total and puts both lists at index 0. That index must exist,
            ' or setting SelectedIndex throws ArgumentOutOfRangeException.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' The text boxes can still be read after Close, so MainFrm gets the same user and office
        ' back before it is shown.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        txttotqty.Text = ""
        cmbgodownid.SelectedIndex = 0
        cmbproductid.SelectedIndex = 0
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim cond As String = ""
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim tot As Double = 0

        ' The permission is checked again on every Show, so a user without code 4 is sent back to
        ' MainFrm instead of seeing data.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        DataGridView.Rows.Clear()
        txttotqty.Text = ""
        ' User id 1 sees every office; any other user only the office in txtofficeid.
        If CInt(txtUsrId.Text) <> 1 Then cond = cond & " AND StockMain.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        ' Each condition starts with " AND ", and its value is added to pars at the same moment.
        ' This keeps the values in the same order as the ? marks, which bind by position.
        If cmbgodownid.Text <> "All" Then cond = cond & " AND GodownID = ?" : pars.Add(Val(cmbgodownid.SelectedValue))
        If cmbproductid.Text <> "All" Then cond = cond & " AND MainProductID = ?" : pars.Add(Val(cmbproductid.SelectedValue))

        str = "SELECT StockMain.CompanyID, GodownID, (ProductName +"" - ""+ ItemName) AS ProdName, StockValue, format(LastStockDate,""dd/MM/yyyy"") as LastStockDate1"
        str = str & " FROM StockMain INNER JOIN ProductMaster ON (StockMain.GroupID = ProductMaster.GroupID AND StockMain.ProductCompanyID = ProductMaster.ProductCompanyID"
        str = str & " AND StockMain.ProductID = ProductMaster.ProductID AND StockMain.ProductItemID = ProductMaster.ProductItemID)"
        ' Substring(4) drops the first " AND". For example, " AND GodownID = ? AND MainProductID =
        ' ?" becomes " WHERE GodownID = ? AND MainProductID = ?".
        If cond <> "" Then str = str & " WHERE" & cond.Substring(4)
        str = str & " ORDER BY StockMain.CompanyID, GodownID, GroupName, ProductCompanyName, ProductName, ItemName"
        dt = cmn.load_datatable(str, pars)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Grid columns are a running serial from 1, the company and godown names looked up
                ' by ID for each row, the product, the stock value and the last stock date.
                Dim row As String() = New String() {i + 1, db.getcompname(dt.Rows(i)("CompanyID").ToString), db.getGodown(dt.Rows(i)("GodownID").ToString), _
                    dt.Rows(i)("ProdName").ToString, dt.Rows(i)("StockValue").ToString, dt.Rows(i)("LastStockDate1").ToString}
                tot = tot + Val(dt.Rows(i)("StockValue").ToString)
                DataGridView.Rows.Add(row)
            Next
            ' Val reads each StockValue text, and the sum is shown with two decimals: 12.5 and 3
            ' give 15.50.
            txttotqty.Text = Format(Val(tot), "0.00")
        Else
            MsgBox("No Stock Records Found", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
