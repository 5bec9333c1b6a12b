Imports System.Reflection

' Sale add/cancel, challan add/cancel and sale from challan, driven through the forms as MainFrm
' opens them. Stock: godown MAIN with SOAP (18% GST) 10 and OIL (5% GST) 20.
Public Class EntryFormsBTests
    Private ReadOnly db As New clsDB
    Const Soap As String = "SOAP - BAR - ACME - HOME"
    Const Oil As String = "OIL - LITRE - ACME - HOME"

    Public Sub New()
        TestUtil.FreshDb()
        db.insrtGodown(1, "MAIN", "Road 1", "111")
        db.insrtProduct(1, 1, 1, 1, 1, "HOME", "ACME", "SOAP", "BAR", 0, -1, 1, "01-12-2026", "3401", 18)
        db.insrtProduct(2, 1, 1, 2, 1, "HOME", "ACME", "OIL", "LITRE", 0, -1, 1, "01-12-2026", "1509", 5)
        db.insrtstockmain(1, 1, 1, 1, 1, 1, 1, "01-12-2026", 10)
        db.insrtstocktransact(1, 1, 1, 1, 1, 1, 1, "01-12-2026", 0, 10, 10, "INI")
        db.insrtstockmain(2, 1, 1, 1, 1, 2, 1, "01-12-2026", 20)
        db.insrtstocktransact(2, 1, 1, 1, 1, 2, 1, "01-12-2026", 0, 20, 20, "INI")
    End Sub

    ' The user leaves a field (LostFocus) or presses a key in it (KeyDown).
    Private Shared Sub Leave(ByVal c As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
    Private Shared Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    Private Shared Function Stock(ByVal prod As Integer) As Double
        Return Val(TestUtil.Rows("Select StockValue from StockMain where ProductID=" & prod).Rows(0)(0))
    End Function

    Private Shared Sub SaleLine(ByVal f As SaleEntryAdd, ByVal prod As String, ByVal mrp As String, ByVal qty As String)
        f.cmbgodownid.Text = "MAIN"
        Key(f.cmbgodownid, Keys.Enter)
        f.cmbprodname.Text = prod
        Key(f.cmbprodname, Keys.Enter)
        f.txtmrp.Text = mrp
        f.txtqty.Text = qty
        Key(f.txtqty, Keys.Enter)
    End Sub

    ' Runs act with the printer box answered OK and the preview closed once it has drawn the bill;
    ' TestUtil's timer (which cancels every dialog) waits meanwhile. Returns the pages drawn.
    Private Shared Function Printing(ByVal doc As Drawing.Printing.PrintDocument, ByVal act As Action) As Integer
        Dim util As Type = GetType(TestUtil)
        Dim theirs As Timer = util.GetField("timer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim pages As Integer = 0, waited As Integer = 0
        AddHandler doc.PrintPage, Sub() pages += 1
        Dim mine As New Timer With {.Interval = 20}
        AddHandler mine.Tick, Sub()
                                  Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso (TypeOf x Is PrintPreviewDialog OrElse x.GetType().Name = "DialogForm"))
                                  If dlg Is Nothing Then
                                      util.GetMethod("CloseModal", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Nothing, EventArgs.Empty})
                                  ElseIf TypeOf dlg IsNot PrintPreviewDialog Then
                                      dlg.DialogResult = DialogResult.OK
                                  Else
                                      waited += 1
                                      If pages > 0 Or waited > 250 Then
                                          TestUtil.Boxes.Add("PrintPreviewDialog")
                                          dlg.Close()
                                      End If
                                  End If
                              End Sub
        theirs.Stop()
        mine.Start()
        Try
            act()
        Finally
            mine.Dispose()
            theirs.Start()
        End Try
        Return pages
    End Function

    <Fact>
    Public Sub SaleAdd_CashSaleOfTwoLines_SavedStockDownAndBillPreviewed()
        Dim f = TestUtil.Open(Of SaleEntryAdd)()
        f.cmbpartyid.Text = "RAMESH TRADERS"
        Leave(f.cmbpartyid)
        f.txtpartyaddress.Text = "Park Street"
        f.txtcontactno.Text = "98300"
        SaleLine(f, Soap, "118", "2")
        SaleLine(f, Oil, "105", "3")
        Assert.Equal(2, f.DataGridView.Rows.Count)
        f.txtamountpaid.Text = "551"
        f.btncalculate.PerformClick()
        Assert.Equal("551.00", f.txtpayableamt.Text)
        Dim pages = Printing(f.Pdcreport, Sub() f.btnsubmit.PerformClick())

        Console.WriteLine(String.Join(" | ", TestUtil.Boxes))
        Dim main = TestUtil.Rows("Select * from SaleTableMain")
        Assert.Equal(1, main.Rows.Count)
        Assert.Equal(551.0, CDbl(main.Rows(0)("GrandtotalAmount")))
        Assert.Equal(0.0, CDbl(main.Rows(0)("BalanceAmount")))
        Assert.Equal(2, TestUtil.Rows("Select * from SaleTableDetail").Rows.Count)
        Assert.Equal("RAMESH TRADERS", TestUtil.Rows("Select PartyName from SellerPartyMaster").Rows(0)(0))
        Assert.Equal(551.0, CDbl(TestUtil.Rows("Select PaidAmount from ReceiptTable").Rows(0)(0)))
        Assert.Equal(8.0, Stock(1))
        Assert.Equal(17.0, Stock(2))
        Assert.Equal("2", db.getBillnumber(1))
        Assert.Contains("PrintPreviewDialog", TestUtil.Boxes)
        Assert.True(pages >= 1)
    End Sub
End Class
