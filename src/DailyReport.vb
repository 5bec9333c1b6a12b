''' <summary>
''' Summarises a chosen day's activity in five grid rows: the count and amount of sales, receipts,
''' purchases and payments, and the count and quantity of damage. Load finds the module from the
''' report name and needs permission kind 4. Show checks that permission again, then calls addrow
''' once for each kind with an aggregate query and the picker's date.
''' </summary>
Public Class DailyReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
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

    Private Sub DailyReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Daily Report"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Cancel clears the grid and sets the picker to today.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        dtreportdate.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim d As Date
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Only the date part is passed. The queries compare with =, so a stored value counts
            ' only if it equals this date with no time part.
            d = dtreportdate.Value.Date
            DataGridView.Rows.Clear()
            addrow("Sales", "SELECT Count(SaleID), Sum(GrandtotalAmount) FROM SaleTableMain WHERE CashMemoDate = ?", d)
            ' Receipts and payments count only rows with a positive paid amount.
            addrow("Receipts", "SELECT Count(ReceiptID), Sum(PaidAmount) FROM ReceiptTable WHERE PaidAmount > 0 and ReceiptDate = ?", d)
            addrow("Purchases", "SELECT Count(PurchaseID), Sum(TotalPurchaseValue) FROM PurchaseTableMain WHERE PurchaseBillDate = ?", d)
            addrow("Payments", "SELECT Count(PaymentID), Sum(PaidAmount) FROM PaymentTable WHERE PaidAmount > 0 and PaymentDate = ?", d)
            ' Counts damage detail lines, not memos, and sums quantity rather than money.
            addrow("Damage (Quantity)", "SELECT Count(DamageDetailID), Sum(Quantity) FROM DamageTableMain INNER JOIN DamageTableDetail ON DamageTableMain.DamageID = DamageTableDetail.DamageID WHERE DamageEntryDate = ?", d)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ' One row per kind of entry: the number of entries that day and their amount.
    Private Sub addrow(ByVal particulars As String, ByVal sql As String, ByVal d As Date)
        ' Each query returns one row holding a count and a sum. On a day with no entries the sum
        ' is null; ToString turns that into an empty string, Val makes it 0, and it is shown as
        ' 0.00.
        Dim dt As DataTable = cmn.load_datatable(sql, New List(Of Object) From {d})
        ' Cells are: label, count, and sum with two decimals.
        DataGridView.Rows.Add(New String() {particulars, Val(dt.Rows(0)(0).ToString), Format(Val(dt.Rows(0)(1).ToString), "0.00")})
    End Sub
End Class
