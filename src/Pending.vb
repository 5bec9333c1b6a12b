' TEMPORARY: placeholders so the build runs while the sale and challan-to-sale forms are finished.
' The helper that writes the real members deletes this file.
Partial Public Class SaleEntryAdd
    Private Sub itemcalc()
    End Sub
    Private Function fullverify() As Integer
        Return -1
    End Function
    Private Sub btncalculate_Click(sender As Object, e As EventArgs)
    End Sub
End Class
Partial Public Class CreateSale_Challan
    Private Sub InitializeComponent()
    End Sub
End Class
