''' <summary>
''' Lists the active products whose summed stock has fallen to or below their benchmark. Load works
''' out the module id from the report name and keeps the form open only for users who hold
''' permission code 4 on that module. btnshow repeats the check and runs one query over all active
''' products with a correlated stock sum. It then asks db.getbenchmark for each product's benchmark
''' and adds the matching products to the grid.
''' </summary>
Public Class BenchMarkReport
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

    Private Sub BenchMarkReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Benchmark Product Listing"
        ' The module id is not fixed: the report name maps to a report type, and the report type
        ' maps to the module checked below.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' CInt needs txtUsrId to hold a number, so PassedText has to be set before the form loads.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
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
    End Sub

    ' Lists the active products whose stock (summed over godowns) is at or below their BenchMark.
    ' Products without a BenchMark (0) are left out; products with no stock count as 0.
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim pars As New List(Of Object)
        Dim dt As DataTable
        Dim bm, stk As Double
        Dim slno As Integer = 0

        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) <> -1 Then
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        DataGridView.Rows.Clear()
        str = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName,"
        str = str & " (SELECT Sum(StockValue) FROM StockMain WHERE StockMain.GroupID = ProductMaster.GroupID AND StockMain.ProductCompanyID = ProductMaster.ProductCompanyID"
        str = str & " AND StockMain.ProductID = ProductMaster.ProductID AND StockMain.ProductItemID = ProductMaster.ProductItemID"
        ' Users other than 1 sum only the stock rows of their own office, while user 1 sums across
        ' all companies. The parameter is added at the point where its ? enters the text, so
        ' positions stay matched.
        If CInt(txtUsrId.Text) <> 1 Then str = str & " AND StockMain.CompanyID = ?" : pars.Add(Val(txtofficeid.Text))
        str = str & ") AS SumStock FROM ProductMaster WHERE YNActive = -1 ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
        dt = cmn.load_datatable(str, pars)

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(i)
            ' Each product row costs a separate db call, so the work grows with the number of
            ' active products.
            bm = db.getbenchmark(r("GroupID").ToString, r("ProductCompanyID").ToString, r("ProductID").ToString, r("ProductItemID").ToString)
            stk = Val(r("SumStock").ToString)
            ' For example, benchmark 10 with stock 4 is listed with a shortfall of 6; stock 12 is
            ' skipped; benchmark 0 is skipped whatever the stock.
            If bm > 0 And stk <= bm Then
                slno = slno + 1
                ' The row is built as a String array, so the serial number and the amounts are
                ' stored as text.
                DataGridView.Rows.Add(New String() {slno, r("ProdName").ToString, bm, stk, bm - stk})
            End If
        Next
        If slno = 0 Then MsgBox("No Product is at or below its Benchmark", MsgBoxStyle.Information, "Trader")
    End Sub
End Class
