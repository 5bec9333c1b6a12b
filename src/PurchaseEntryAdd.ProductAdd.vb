' Handles the product line of the purchase entry form: edits to the unit price rerun itemcalc, and
' Tab or Enter also click btnAdd. Opening the product master modally, then refilling the product
' combo from active products, lets products added in the dialog be picked at once.
Partial Public Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to both KeyDown and TextChanged: every change recalculates the line amounts, and
    ''' Tab or Enter also adds the line.
    ''' </summary>
    Private Sub txtunitprice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtunitprice.KeyDown, txtunitprice.TextChanged
        ' TextChanged supplies plain EventArgs, so the cast yields Nothing and only the
        ' recalculation branch runs.
        Dim keyArgs As System.Windows.Forms.KeyEventArgs = TryCast(e, System.Windows.Forms.KeyEventArgs)
        If keyArgs Is Nothing Then
            If txtunitprice.Text <> "" Then itemcalc()
            Exit Sub
        End If
        Select Case keyArgs.KeyCode
            Case Windows.Forms.Keys.Tab, Windows.Forms.Keys.Enter
                If txtunitprice.Text <> "" Then
                    itemcalc()
                End If
                ' The click happens even when the price box is empty, so only itemcalc is skipped
                ' in that case.
                btnAdd.PerformClick()
        End Select
    End Sub

    Private Sub btnprodadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprodadd.Click
        Dim showprodmaster As New ProductMaster
        showprodmaster.PassedText = txtUsrId.Text
        showprodmaster.PassedcompText = txtofficeid.Text
        showprodmaster.StartPosition = FormStartPosition.CenterScreen
        ' ShowDialog blocks until the dialog closes, so the reload below runs afterwards.
        showprodmaster.ShowDialog()

        Dim dtprod As DataTable
        Dim sql As String
        sql = "SELECT MainProductID, (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName) AS ProdName"
        sql = sql & " From ProductMaster"
        ' Only rows flagged -1 are listed, and each display name joins four columns with " - ".
        sql = sql & " WHERE YNActive = -1"
        sql = sql & " ORDER BY (ProductName +"" - ""+ ItemName +"" - ""+ ProductCompanyName +"" - ""+ GroupName)"
        dtprod = cmn.load_datatable(sql)
        cmbprodname.DataSource = dtprod
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        ' Clearing the text after rebinding leaves no product shown in the box.
        cmbprodname.Text = ""

    End Sub

End Class
