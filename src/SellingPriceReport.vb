''' <summary>
''' Shows a report of the unit prices at which products were sold between two dates, for all
''' products or for one product picked from a combo box. On load, the report's module id is looked
''' up by its name and the user's permission is checked; without it the form closes. The product
''' combo's leave and Enter/Tab handlers copy the chosen product's ids into hidden text boxes, which
''' btnshow_Click later reads to filter the sales query. Each result row is resolved to company,
''' product and party names and added to the grid, then GenerateUniqueData blanks repeated names.
''' </summary>
Public Class SellingPriceReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Set once in Load from the report name and reused by the permission check in btnshow_Click,
    ''' so the same module is checked both times.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    ''' <summary>
    ''' Adds bit &amp;H200 to the window class style inherited from the base form, leaving every
    ''' other style bit unchanged.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cParams As CreateParams = MyBase.CreateParams
            cParams.ClassStyle = cParams.ClassStyle Or &H200
            Return cParams
        End Get
    End Property
    Private _passedText As String

    ''' <summary>
    ''' The setter also writes the value into txtUsrId, which the permission checks and the user-1
    ''' test in btnshow_Click read, so the caller must set it before the form loads.
    ''' </summary>
    Public Property PassedText() As String
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
        Get
            Return _passedText
        End Get
    End Property
    ''' <summary>
    ''' Mirrored into txtofficeid, which supplies the CompanyID filter for users other than user 1.
    ''' </summary>
    Public Property PassedcompText() As String
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
        Get
            Return _PassedCompText
        End Get
    End Property
    Private Sub SellingPriceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Selling Price Report"
        ' The report name is mapped to a report type and then to a module id, so this string must
        ' match the name the database holds for this report.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then 'to check Report permission
            DataGridView.Rows.Clear()
            rdbtnAll.Checked = True
            ' Called directly because setting Checked to a value it already has raises no
            ' CheckedChanged event, and the combo must start hidden.
            rdbtnAll_CheckedChanged(Nothing, e)
            loadcombo()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "")
            btnclose_Click(Nothing, e)
        End If
    End Sub
    ''' <summary>
    ''' Binds the combo to active products only (YNActive = -1), showing "Group - Company - Product
    ''' - Item" and keeping MainProductID as the value that the lookup handlers read.
    ''' </summary>
    Private Sub loadcombo()
        Dim dt As DataTable
        Dim SQLstr As String

        SQLstr = "SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName"
        SQLstr = SQLstr + " From ProductMaster"
        SQLstr = SQLstr + " WHERE YNActive = -1"
        SQLstr = SQLstr + " ORDER BY (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName)"
        dt = cmn.load_datatable(SQLstr)
        cmbproductid.DataSource = dt
        cmbproductid.DisplayMember = "ProdName"
        cmbproductid.ValueMember = "MainProductID"
    End Sub
    ''' <summary>
    ''' Closes this form, hands the user and office ids back to MainFrm and shows it, so the main
    ''' form keeps the same login context.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        Label1.Visible = False
        cmbproductid.Visible = False
        ' Checking "All" unchecks "Particular" and fires the handler that hides the combo; the
        ' explicit hides above cover the case where "All" was already checked.
        rdbtnAll.Checked = True
        txtprodmainid.Text = ""
    End Sub
    Private Sub rdbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAll.CheckedChanged
        If rdbtnAll.Checked Then
            Label1.Visible = False
            cmbproductid.Visible = False
        End If
    End Sub
    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnparticular.Checked Then
            Label1.Visible = True
            cmbproductid.Visible = True
            cmbproductid.Focus()
            ' The product list is reloaded each time "Particular" is chosen, so it reflects
            ' products activated since the form opened.
            loadcombo()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handler runs on LostFocus. It reads row 0 of the lookup, so it
    ''' expects the selected MainProductID to exist in ProductMaster.
    ''' </summary>
    Private Sub cmbproductid_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbproductid.LostFocus
        If cmbproductid.Text <> "" AndAlso cmbproductid.SelectedValue IsNot Nothing Then
            Dim dt As DataTable, SQLstr As String
            SQLstr = "SELECT MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID"
            SQLstr = SQLstr + " From ProductMaster"
            SQLstr = SQLstr + " WHERE MainProductID=" & CStr(cmbproductid.SelectedValue)
            SQLstr = SQLstr + " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
            dt = cmn.load_datatable(SQLstr)

            txtgroupid.Text = dt.Rows(0).Item("GroupID").ToString()
            txtcompid.Text = dt.Rows(0).Item("ProductCompanyID").ToString()
            txtproductid.Text = dt.Rows(0).Item("ProductID").ToString()
            txtproditmid.Text = dt.Rows(0).Item("ProductItemID").ToString()
            txtprodmainid.Text = dt.Rows(0).Item("MainProductID").ToString()
        End If
    End Sub
    ''' <summary>
    ''' Enter and Tab run the same id lookup as leaving the combo, then move focus to the Show
    ''' button, whether or not a product was found.
    ''' </summary>
    Private Sub cmbproductid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbproductid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbproductid.Text <> "" AndAlso cmbproductid.SelectedValue IsNot Nothing Then
                    Dim dt As DataTable, SQLstr As String
                    SQLstr = "SELECT MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID"
                    SQLstr = SQLstr + " From ProductMaster"
                    SQLstr = SQLstr + " WHERE MainProductID=" & CStr(cmbproductid.SelectedValue)
                    SQLstr = SQLstr + " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                    dt = cmn.load_datatable(SQLstr)

                    txtgroupid.Text = dt.Rows(0).Item("GroupID").ToString()
                    txtcompid.Text = dt.Rows(0).Item("ProductCompanyID").ToString()
                    txtproductid.Text = dt.Rows(0).Item("ProductID").ToString()
                    txtproditmid.Text = dt.Rows(0).Item("ProductItemID").ToString()
                    txtprodmainid.Text = dt.Rows(0).Item("MainProductID").ToString()
                End If
                btnshow.Focus()
        End Select
    End Sub
    Private Sub btnshow_Click(sender As System.Object, e As System.EventArgs) Handles btnshow.Click
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then 'to check Report permission

            If rdbtnAll.Checked = False And rdbtnparticular.Checked = False Then
                MsgBox("Selection has not been made", MsgBoxStyle.Information)
                Exit Sub
            ElseIf rdbtnparticular.Checked = True And cmbproductid.Text = "" Then
                MsgBox("Select Product", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim sDate, eDate As String
            DataGridView.Rows.Clear()
            ' The picker text is taken as dd/MM/yyyy and reordered to MM/dd/yyyy for the
            ' #-delimited literal. For example, characters 3-4 "11", 0-1 "07" and 6-9 "yyyy" give
            ' "11/07/yyyy". Text shorter than 10 characters makes Substring throw.
            sDate = dtfromdate.Text.Substring(3, 2) + "/" + dtfromdate.Text.Substring(0, 2) + "/" + dtfromdate.Text.Substring(6, 4)
            eDate = dttodate.Text.Substring(3, 2) + "/" + dttodate.Text.Substring(0, 2) + "/" + dttodate.Text.Substring(6, 4)
            Dim dt As DataTable, SQLstr As String
            If rdbtnAll.Checked = True Then
                ' User id 1 sees sales of every company; any other user is limited to the
                ' CompanyID in txtofficeid. CInt throws if txtUsrId is not numeric.
                If CInt(txtUsrId.Text) = 1 Then
                    SQLstr = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SaleTableMain.CompanyID"
                    SQLstr = SQLstr + " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                    ' Both bounds are inclusive, and detail lines whose Description is exactly
                    ' "ZZZZZ" are left out.
                    SQLstr = SQLstr + " WHERE CashMemoDate >=#" & sDate & "# and CashMemoDate <=#" & eDate & "#  and Description <>""ZZZZZ"""
                    ' Grouping on every selected column merges detail lines with the same company,
                    ' product, party, price and date into one row, so each price appears once per
                    ' party per day.
                    SQLstr = SQLstr + " GROUP BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, CashMemoDate"
                    SQLstr = SQLstr + " ORDER BY GroupID, ProductCompanyID, ProductID, ProductItemID;"
                Else
                    SQLstr = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SaleTableMain.CompanyID"
                    SQLstr = SQLstr + " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                    SQLstr = SQLstr + " WHERE SaleTableMain.CompanyID=" & txtofficeid.Text & " and CashMemoDate >=#" & sDate & "# and CashMemoDate <=#" & eDate & "#  and Description <>""ZZZZZ"""
                    SQLstr = SQLstr + " GROUP BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, CashMemoDate"
                    SQLstr = SQLstr + " ORDER BY GroupID, ProductCompanyID, ProductID, ProductItemID;"
                End If
            End If
            If rdbtnparticular.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    SQLstr = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SaleTableMain.CompanyID"
                    SQLstr = SQLstr + " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                    SQLstr = SQLstr + " WHERE CashMemoDate >=#" & sDate & "# and CashMemoDate <=#" & eDate & "# and Description <>""ZZZZZ"""
                    SQLstr = SQLstr + " AND (GroupID=" & txtgroupid.Text & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text & ")"
                    SQLstr = SQLstr + " GROUP BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, CashMemoDate"
                    ' Unlike the "All" queries, this one sorts by CompanyID first, which changes
                    ' how GenerateUniqueData groups the blanked names.
                    SQLstr = SQLstr + " ORDER BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID;"
                Else
                    SQLstr = "SELECT GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SaleTableMain.CompanyID"
                    SQLstr = SQLstr + " FROM SaleTableMain INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
                    SQLstr = SQLstr + " WHERE CashMemoDate >=#" & sDate & "# and CashMemoDate <=#" & eDate & "# and Description <>""ZZZZZ"""
                    SQLstr = SQLstr + " AND SaleTableMain.CompanyID=" & txtofficeid.Text
                    SQLstr = SQLstr + " and (GroupID=" & txtgroupid.Text & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text & ")"
                    SQLstr = SQLstr + " GROUP BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, SellerPartyID, UnitPrice, CashMemoDate"
                    SQLstr = SQLstr + " ORDER BY SaleTableMain.CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID;"
                End If
            End If
            dt = cmn.load_datatable(SQLstr)
            ' Each row is built from name lookups (company, product, party with argument 1), then
            ' the formatted date and price, followed by five empty cells.
            If dt.Rows.Count > 0 Then
                ' j is a String, so j + 1 converts it to a number and back: "0" becomes "1", then
                ' "2", giving a running serial number from 1.
                Dim j As String = 0
                For i As Integer = 0 To dt.Rows.Count - 1
                    j = j + 1
                    Dim row As String() = New String() {j, db.getcompname(dt.Rows(i).Item("CompanyID").ToString()), db.getProductName(dt.Rows(i).Item("GroupID").ToString(), dt.Rows(i).Item("ProductCompanyID").ToString(), dt.Rows(i).Item("ProductID").ToString(), dt.Rows(i).Item("ProductItemID").ToString()), db.getPartyName(dt.Rows(i).Item("SellerPartyID").ToString(), 1), dt.Rows(i).Item("CashMemoDate1").ToString(), dt.Rows(i).Item("UnitPrice").ToString(), Nothing, Nothing, Nothing, Nothing, Nothing}
                    DataGridView.Rows.Add(row)
                Next
                ' Runs only when rows were added, because GenerateUniqueData reads row 0 without
                ' checking for it.
                GenerateUniqueData()
            Else
                MsgBox("No Sale have been made", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information)
            btnclose_Click(Nothing, e)
        End If
    End Sub
    ''' <summary>
    ''' Blanks the company, product and party columns (cells 1 to 3) wherever a value equals the
    ''' last non-blank value above it, so each run of equal values shows once. For example, company
    ''' cells A, A, B, B become A, "", B, "". Each column is handled on its own, so a product
    ''' repeated under a new company is still blanked.
    ''' </summary>
    Private Sub GenerateUniqueData()
        Dim COL As String = ""
        Dim COL1 As String = ""

        COL = DataGridView.Rows(0).Cells(1).Value

        For r As Int32 = 1 To DataGridView.Rows.Count - 1

            ' COL is updated only when the value changes, so a blanked cell never becomes the
            ' reference and a long run stays blank after its first row.
            If (DataGridView.Rows(r).Cells(1).Value = COL) Then
                DataGridView.Rows(r).Cells(1).Value = String.Empty
            Else
                COL = DataGridView.Rows(r).Cells(1).Value
            End If

        Next

        COL1 = DataGridView.Rows(0).Cells(2).Value

        For r As Int32 = 1 To DataGridView.Rows.Count - 1

            If (DataGridView.Rows(r).Cells(2).Value = COL1) Then
                DataGridView.Rows(r).Cells(2).Value = String.Empty
            Else
                COL1 = DataGridView.Rows(r).Cells(2).Value
            End If

        Next
        COL1 = DataGridView.Rows(0).Cells(3).Value

        For r As Int32 = 1 To DataGridView.Rows.Count - 1

            If (DataGridView.Rows(r).Cells(3).Value = COL1) Then
                DataGridView.Rows(r).Cells(3).Value = String.Empty
            Else
                COL1 = DataGridView.Rows(r).Cells(3).Value
            End If

        Next

    End Sub
End Class
