''' <summary>
''' Lists challans that have been turned into sales within a date range, in a grid, with the total
''' bill amount. Load looks up the module from the report name and checks view permission (code 4).
''' With permission it resets the filters; without it, the form closes back to MainFrm.
''' btnshow_Click checks the same permission again, runs a parameterized query and fills the grid
''' and total. PassedText and PassedcompText must be set before Load, because the permission check,
''' the company filter and the close handler all read txtUsrId and txtofficeid.
''' </summary>
Public Class ChallantoSaleReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs bit 0x200 into the window class style and leaves the other base creation
            ' parameters unchanged.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property

    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub ChallantoSaleReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Challan to Sale Report"
        ' The module id is resolved by report name once at load, and btnshow_Click reuses it for
        ' its own permission check.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        dtfromdate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        dttodate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        txttotamt.Text = Format(Val(0), "0.00")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim str As String
        Dim dt As DataTable
        Dim totamt As Double = 0
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' The LEFT JOIN keeps a challan even when no sale has a matching cash memo number.
            ' Such a row has a null BillAmount, which Val counts as 0.
            str = "SELECT ChallanTableMain.CompanyID, ChallanTableMain.SellerPartyID, ChallanMemoNumb, format(ChallanMemoDate,""dd/MM/yyyy"") as ChallanMemoDate1, CashMemoNo,"
            str = str & " format(ChallanTableMain.CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SaleTableMain.GrandtotalAmount AS BillAmount"
            str = str & " FROM ChallanTableMain LEFT JOIN SaleTableMain ON ChallanTableMain.CashMemoNo = SaleTableMain.CashMemoNumb"
            str = str & " WHERE YNSaleCreated <> 0 and ChallanMemoDate >= ? and ChallanMemoDate <= ?"
            ' The dates are positional parameters and must stay in the same order as the ?
            ' placeholders. Using .Date drops the time, so each bound compares against midnight of
            ' the chosen day.
            Dim vals As New List(Of Object) From {dtfromdate.Value.Date, dttodate.Value.Date}
            ' User 1 sees all companies. Other users get a third parameter that limits rows to
            ' their company; Val turns non-numeric company text into 0.
            If CInt(txtUsrId.Text) <> 1 Then
                str = str & " and ChallanTableMain.CompanyID = ?"
                vals.Add(Val(txtofficeid.Text))
            End If
            str = str & " ORDER BY ChallanMemoDate, ChallanMemoNumb"
            dt = cmn.load_datatable(str, vals)
            DataGridView.Rows.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Adds each row's bill amount to the total, so 1200.50 and 800 give 2000.50. Grid
                ' rows get a serial number starting at 1, and company and party names are looked
                ' up once per row.
                totamt = totamt + Val(dt.Rows(i)("BillAmount").ToString)
                DataGridView.Rows.Add(New String() {i + 1, db.getcompname(dt.Rows(i)("CompanyID").ToString), db.getPartyName(dt.Rows(i)("SellerPartyID").ToString, 1), dt.Rows(i)("ChallanMemoNumb").ToString, _
                    dt.Rows(i)("ChallanMemoDate1").ToString, dt.Rows(i)("CashMemoNo").ToString, dt.Rows(i)("CashMemoDate1").ToString, Format(Val(dt.Rows(i)("BillAmount").ToString), "0.00")})
            Next
            txttotamt.Text = Format(totamt, "0.00")
            ' An empty result still leaves the total at 0.00 before the message is shown.
            If dt.Rows.Count = 0 Then
                MsgBox("No records Found for this Period", MsgBoxStyle.Information, "Trader")
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub
End Class
