' Shows a cost price report: every purchase line in a chosen date range, with its company,
' product, party, invoice number, invoice date and unit price, for all products or for one picked
' product. The form is opened with the user id and office id pushed in through its two properties.
' Load resolves the module id and checks permission before anything is shown. The product combo
' fills hidden id text boxes, and the Show button reads those boxes to build its filter. Closing
' hands both ids back to MainFrm and shows it again.
Imports System.Windows.Forms.Control
Imports System.ComponentModel


Public Class CostPriceReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Set once in Load from the report name and reused by the permission check in the Show button.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adding CS_NOCLOSE to the window class style disables the title bar close button, so
            ' the form is left through the Close button, which reopens MainFrm.
            Dim cp As CreateParams = MyBase.CreateParams
            Const CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Private _passedText As String
    ''' <summary>
    ''' The setter also copies the value into txtUsrId. Every permission check parses that box with
    ''' CInt, so it must hold a number before Load runs.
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
    Private _PassedCompText As String
    ''' <summary>
    ''' The setter copies the value into txtofficeid. Non-administrator queries use it as the
    ''' CompanyID filter.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private Sub CostPriceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = db.getheader()
        REPName = "Cost Price Report"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' A result of -1 (VB True) means access is granted. Any other value shows the message and
        ' closes the form back to MainFrm.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then

            DataGridView.Rows.Clear()
            rdbtnAll.Checked = True
            ' Calling the handler directly hides the product picker even if setting Checked raised
            ' no change event.
            rdbtnAll_CheckedChanged(Nothing, e)
            loadcombo()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "")
            btnclose_Click(Nothing, e)
        End If

    End Sub
    Private Sub loadcombo()
        Dim str As String
        Dim dt As DataTable
        ' Only active products (YNActive = -1) are listed. Each is shown as "Group - Company -
        ' Product - Item", sorted by that same text, and keyed by MainProductID.
        str = "SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName"
        str = str & " From ProductMaster"
        str = str & " WHERE YNActive = -1"
        str = str & " ORDER BY (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName)"
        dt = cmn.load_datatable(str)
        cmbproductid.DataSource = dt
        cmbproductid.DisplayMember = "ProdName"
        cmbproductid.ValueMember = "MainProductID"
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' MainFrm gets the ids after Close so it reopens for the same user and office.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()

        Label1.Visible = False
        cmbproductid.Visible = False
        rdbtnAll.Checked = True
        ' Only the main product id box is cleared; the four component id boxes keep their last
        ' values until a new product is looked up.
        txtprodmainid.Text = ""
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim dt As DataTable
        Dim strsql As String
        Dim fromdate As String
        Dim todate As String
        Dim slcount As String

        ' Permission is checked again on every run, not only at load.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            If rdbtnAll.Checked = False And rdbtnparticular.Checked = False Then
                MsgBox("Selection has not been made", MsgBoxStyle.Information)
                Exit Sub
            ElseIf rdbtnparticular.Checked = True And cmbproductid.Text = "" Then
                MsgBox("Select Product", MsgBoxStyle.Information)
                Exit Sub
            Else
                DataGridView.Rows.Clear()

                ' The picker text is taken as dd/MM/yyyy and rearranged to MM/dd/yyyy for the
                ' #...# date literals. Characters 3–4 become the month, 0–1 the day and 6–9 the
                ' year, so "dd/MM/yyyy" turns into "MM/dd/yyyy".
                fromdate = dtfromdate.Text.Substring(3, 2) & "/" & _
                    dtfromdate.Text.Substring(0, 2) & "/" & _
                    dtfromdate.Text.Substring(6, 4)

                todate = dttodate.Text.Substring(3, 2) & "/" & _
                    dttodate.Text.Substring(0, 2) & "/" & _
                    dttodate.Text.Substring(6, 4)

                If rdbtnAll.Checked = True Then
                    ' User id 1 sees purchases for every company. Any other user is limited to
                    ' CompanyID equal to the office id.
                    If CInt(txtUsrId.Text) = 1 Then
                        strsql = "SELECT CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, UnitPrice, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1"
                        strsql = strsql & " FROM PurchaseTableMain INNER JOIN PurchaseTableDetail ON PurchaseTableMain.PurchaseID = PurchaseTableDetail.PurchaseID"
                        strsql = strsql & " WHERE InvoiceDate >=#" & fromdate & "# and InvoiceDate <=#" & todate & "#"
                        ' Every selected column is grouped, so identical purchase lines (same
                        ' company, product, party, invoice, date and price) appear once. The sort
                        ' puts rows of the same company next to each other, which
                        ' GenerateUniqueData needs.
                        strsql = strsql & " GROUP BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, InvoiceDate, UnitPrice"
                        strsql = strsql & " ORDER BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, InvoiceDate;"
                    Else
                        strsql = "SELECT CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, UnitPrice, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1"
                        strsql = strsql & " FROM PurchaseTableMain INNER JOIN PurchaseTableDetail ON PurchaseTableMain.PurchaseID = PurchaseTableDetail.PurchaseID"
                        strsql = strsql & " WHERE CompanyID = " & Val(txtofficeid.Text) & " and InvoiceDate >=#" & fromdate & "# and InvoiceDate <=#" & todate & "#"
                        strsql = strsql & " GROUP BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, InvoiceDate, UnitPrice"
                        strsql = strsql & " ORDER BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, InvoiceDate;"
                    End If
                End If
                If rdbtnparticular.Checked = True Then
                    If CInt(txtUsrId.Text) = 1 Then
                        strsql = "SELECT CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, UnitPrice, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1"
                        strsql = strsql & " FROM PurchaseTableMain INNER JOIN PurchaseTableDetail ON PurchaseTableMain.PurchaseID = PurchaseTableDetail.PurchaseID"
                        strsql = strsql & " WHERE InvoiceDate >=#" & fromdate & "# and InvoiceDate <=#" & todate & "#"
                        ' The particular product filter uses the four ids the combo lookup wrote
                        ' into the hidden boxes. Val turns an empty box into 0, which matches no
                        ' product.
                        strsql = strsql & " AND (GroupID=" & Val(txtgroupid.Text) & " and ProductCompanyID=" & Val(txtcompid.Text) & " and ProductID=" & Val(txtproductid.Text) & " and ProductItemID=" & Val(txtproditmid.Text) & ")"
                        strsql = strsql & " GROUP BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, InvoiceDate, UnitPrice"
                        strsql = strsql & " ORDER BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, InvoiceDate;"
                    Else
                        strsql = "SELECT CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, UnitPrice, format(InvoiceDate,""dd/MM/yyyy"") as InvoiceDate1"
                        strsql = strsql & " FROM PurchaseTableMain INNER JOIN PurchaseTableDetail ON PurchaseTableMain.PurchaseID = PurchaseTableDetail.PurchaseID"
                        strsql = strsql & " WHERE CompanyID = " & Val(txtofficeid.Text) & " and InvoiceDate >=#" & fromdate & "# and InvoiceDate <=#" & todate & "#"
                        strsql = strsql & " AND (GroupID=" & Val(txtgroupid.Text) & " and ProductCompanyID=" & Val(txtcompid.Text) & " and ProductID=" & Val(txtproductid.Text) & " and ProductItemID=" & Val(txtproditmid.Text) & ")"
                        strsql = strsql & " GROUP BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, PurchasePartyID, InvoiceNumber, InvoiceDate, UnitPrice"
                        strsql = strsql & " ORDER BY CompanyID, GroupID, ProductCompanyID, ProductID, ProductItemID, InvoiceDate;"
                    End If
                End If

                dt = cmn.load_datatable(strsql)

                If dt.Rows.Count > 0 Then
                    slcount = CStr(0)
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ' slcount is kept as a string for the grid cell; CDbl converts it to add
                        ' one, giving serials 1, 2, 3 and so on.
                        slcount = CDbl(slcount) + 1
                        ' The array has 11 slots, but only indexes 0–6 are filled, matching the
                        ' grid columns in order: serial, company, product, party, invoice, date,
                        ' price.
                        Dim row(10) As String
                        row(0) = slcount
                        row(1) = db.getcompname(CInt(dt.Rows(i)("CompanyID").ToString))
                        row(2) = db.getProductName(CInt(dt.Rows(i)("GroupID").ToString), CInt(dt.Rows(i)("ProductCompanyID").ToString), CInt(dt.Rows(i)("ProductID").ToString), CInt(dt.Rows(i)("ProductItemID").ToString))
                        ' Each id is turned into a display name by a separate lookup per row, so
                        ' large result sets make many extra queries.
                        row(3) = db.getPartyName(CInt(dt.Rows(i)("PurchasePartyID").ToString), 2)
                        row(4) = dt.Rows(i)("InvoiceNumber").ToString
                        row(5) = dt.Rows(i)("InvoiceDate1").ToString
                        row(6) = dt.Rows(i)("UnitPrice").ToString
                        DataGridView.Rows.Add(row)
                    Next
                    ' Runs only when at least one row was added, since it reads row 0 without
                    ' checking.
                    GenerateUniqueData()
                Else
                    MsgBox("No Purchase have been made", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "")
            btnclose_Click(Nothing, e)
        End If
    End Sub
    Private Sub GenerateUniqueData()
        Dim str As String = ""
        ' Blanks a company name when it equals the last name shown above it, so each company is
        ' named once per block. For example, A, A, B, B becomes A, blank, B, blank. str keeps the
        ' last non-blank name, so the comparison is never made against a blanked cell. This relies
        ' on the query ordering by CompanyID first.
        str = DataGridView.Rows(0).Cells(1).Value
        For n As Integer = 1 To DataGridView.Rows.Count - 1

            If DataGridView.Rows(n).Cells(1).Value = str Then
                DataGridView.Rows(n).Cells(1).Value = String.Empty
            Else
                str = DataGridView.Rows(n).Cells(1).Value
            End If
        Next
    End Sub

    Private Sub rdbtnAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAll.CheckedChanged
        If rdbtnAll.Checked = True Then
            Label1.Visible = False
            cmbproductid.Visible = False
        End If
    End Sub

    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnparticular.Checked = True Then
            Label1.Visible = True
            cmbproductid.Visible = True
            cmbproductid.Focus()
            ' The list is reloaded each time this option is chosen, so products activated since
            ' the form opened appear.
            loadcombo()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles LostFocus. It looks up the selected MainProductID and copies
    ''' its four component ids and main id into the hidden boxes read by the Show button.
    ''' </summary>
    Private Sub cmbproductid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbproductid.LostFocus
        If cmbproductid.Text <> "" Then
            Dim str As String
            Dim dt As DataTable
            str = "SELECT MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID"
            str = str & " From ProductMaster"
            str = str & " WHERE MainProductID=" & Val(CStr(cmbproductid.SelectedValue))
            str = str & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
            dt = cmn.load_datatable(str)
            ' If no product row matches, the boxes keep the ids of the previous selection.
            If dt.Rows.Count = 0 Then Exit Sub

            txtgroupid.Text = dt.Rows(0).Item("GroupID").ToString
            txtcompid.Text = dt.Rows(0).Item("ProductCompanyID").ToString
            txtproductid.Text = dt.Rows(0).Item("ProductID").ToString
            txtproditmid.Text = dt.Rows(0).Item("ProductItemID").ToString
            txtprodmainid.Text = dt.Rows(0).Item("MainProductID").ToString
        End If
    End Sub

    ''' <summary>
    ''' Tab or Enter does the same id lookup as LostFocus, then moves focus to Show.
    ''' </summary>
    Private Sub cmbproductid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbproductid.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter

                If cmbproductid.Text <> "" Then
                    Dim str As String
                    Dim dt As DataTable
                    str = "SELECT MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID"
                    str = str & " From ProductMaster"
                    str = str & " WHERE MainProductID=" & Val(CStr(cmbproductid.SelectedValue))
                    str = str & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                    dt = cmn.load_datatable(str)

                    ' Here an empty result is skipped silently; in either case focus still moves
                    ' to the Show button.
                    If dt.Rows.Count > 0 Then
                        txtgroupid.Text = dt.Rows(0).Item("GroupID").ToString
                        txtcompid.Text = dt.Rows(0).Item("ProductCompanyID").ToString
                        txtproductid.Text = dt.Rows(0).Item("ProductID").ToString
                        txtproditmid.Text = dt.Rows(0).Item("ProductItemID").ToString
                        txtprodmainid.Text = dt.Rows(0).Item("MainProductID").ToString
                    End If
                End If
                ' Reached on every Tab or Enter, including when the combo text is empty.
                btnshow.Focus()
        End Select
    End Sub
End Class
