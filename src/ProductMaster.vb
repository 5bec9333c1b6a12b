''' <summary>
''' Maintains the ProductMaster table, where each row is a four-level product (group, company,
''' product, item) with a benchmark, HSN code, GST percent and active flag. On load it checks four
''' permission levels for module 4, fills the grid with every row and fills the combo boxes from
''' distinct stored names. Typing a group, company or product and pressing Enter or leaving the box
''' narrows the next combo to names already stored under the levels typed so far; a group also
''' brings in that group's HSN code and GST percent. The shared field chk holds the mode: 1 while
''' adding and 2 after a grid row is chosen for editing, with editid holding that row's
''' MainProductID. btnAdd runs verify and then inserts or updates, btnCancel puts the form back into
''' add mode, and closing hands the user and office ids back to MainFrm.
''' </summary>
Public Class ProductMaster

    ''' <summary>
    ''' Supplies ComboPick at load and load_datatable, which returns the DataTable behind every grid
    ''' and combo fill on this form.
    ''' </summary>
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' Form mode: 1 while adding, 2 while editing a grid row. Load and btnCancel_Click set it to 1
    ''' and DataGridView_CellClick sets it to 2. The LostFocus and KeyDown handlers skip
    ''' re-filtering in mode 2, and btnAdd_Click chooses insert or update from it.
    ''' </summary>
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Set to 4 in the Load handler before any permission check, and passed as the module argument
    ''' to every GetPermission call on the form.
    ''' </summary>
    Dim Moduleid As Integer = 0
    ''' <summary>
    ''' MainProductID of the grid row taken for editing. It is read from cell 11 in
    ''' DataGridView_CellClick and is only meaningful while chk is 2.
    ''' </summary>
    Dim editid As Integer

    '----Bypass The ALT + F4 ( To Avoid Ending the App ) - start
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' CS_NOCLOSE is the Win32 window-class style that disables the Close item of the
            ' window menu and the title-bar close button. ORing it in keeps whatever class styles
            ' the base form already set.
            Const CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
    '----Bypass The ALT + F4 ( To Avoid Ending the App ) - End

#Region "transfer from main form"

    Private _passedText As String
    ''' <summary>
    ''' The setter copies the value into txtUsrId, and every GetPermission call, insert and update
    ''' reads the user id from that box. It has to be set before the form loads, because the Load
    ''' handler checks permissions straight away.
    ''' </summary>
    Public Property PassedText() As String
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
        Get
            Return _passedText
        End Get
    End Property


    Private _PassedCompText As String
    ''' <summary>
    ''' The setter copies the value into txtofficeid; the form only reads that box back when it
    ''' hands it to MainFrm on close.
    ''' </summary>
    Public Property PassedcompText() As String
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
        Get
            Return _PassedCompText
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Doubles each single quote so a name can be placed between the quotes of a SQL string
    ''' literal; for example O'NEIL becomes O''NEIL. Every name compared in a WHERE clause on this
    ''' form goes through it, while numeric ids are concatenated directly.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub ProductMaster_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        cmn.ComboPick(Me)
        chk = 1
        Moduleid = 4
        Me.Text = db.getheader
        ' The form opens if any one of the four levels returns -1. Level 1 later gates adding and
        ' level 2 gates updating in btnAdd_Click. VB's Or does not short-circuit, so all four
        ' calls run every time. With no level granted, the form shows the message and closes
        ' through btnclose_Click, which also brings MainFrm back.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' The grid gets every row, active or not, while loadcombo limits the product, item and
            ' full-name lists to active rows.
            Call loaddata()
            Call loadcombo()
            If chk = 1 Then
                Me.btnAdd.Text = "Add"
            ElseIf chk = 2 Then
                Me.btnAdd.Text = "Update"
            End If
            ' New products default to active.
            chkynactive.Checked = True
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills five combos, each from its own query on ProductMaster, binding the id as ValueMember
    ''' and the name as DisplayMember. Text is blanked after each bind so that no entry appears
    ''' pre-picked. The group and company lists include inactive rows, while the product, item and
    ''' combined lists use only rows with YNActive = -1.
    ''' </summary>
    Private Sub loadcombo()
        '(1)
        Dim strSQL As String
        Dim dttableGRP As DataTable
        ' DISTINCT applies to the (id, name) pair, so a name stored under two different ids
        ' appears twice.
        strSQL = "Select distinct GroupID, GroupName from ProductMaster order by GroupName, GroupID"
        dttableGRP = cmn.load_datatable(strSQL)
        Me.cmbgroupid.DataSource = dttableGRP
        Me.cmbgroupid.ValueMember = "GroupID"
        Me.cmbgroupid.DisplayMember = "GroupName"
        Me.cmbgroupid.Text = ""

        '(2)
        Dim dttableCOMP As DataTable
        ' Company ids restart within each group (see btnAdd_Click), so the same ProductCompanyID
        ' can appear here beside different names.
        strSQL = "Select distinct ProductCompanyID, ProductCompanyName from ProductMaster order by ProductCompanyName, ProductCompanyID"
        dttableCOMP = cmn.load_datatable(strSQL)
        Me.cmbcompid.DataSource = dttableCOMP
        Me.cmbcompid.ValueMember = "ProductCompanyID"
        Me.cmbcompid.DisplayMember = "ProductCompanyName"
        Me.cmbcompid.Text = ""

        '(3)
        Dim dttablePROD As DataTable
        strSQL = "Select distinct ProductID, ProductName from ProductMaster where YNActive = -1 order by ProductName, ProductID"
        dttablePROD = cmn.load_datatable(strSQL)
        Me.cmbprodid.DataSource = dttablePROD
        Me.cmbprodid.ValueMember = "ProductID"
        Me.cmbprodid.DisplayMember = "ProductName"
        Me.cmbprodid.Text = ""

        '(4)
        Dim dttableITM As DataTable
        strSQL = "Select distinct ProductItemID, ItemName from ProductMaster where YNActive = -1 order by ItemName, ProductItemID"
        dttableITM = cmn.load_datatable(strSQL)
        Me.cmbitemid.DataSource = dttableITM
        Me.cmbitemid.ValueMember = "ProductItemID"
        Me.cmbitemid.DisplayMember = "ItemName"
        Me.cmbitemid.Text = ""

        '(5)
        Dim dttblfull As DataTable
        ' The doubled quotes in the VB literal put " - " into the SQL, so a row reads as a label
        ' such as G1 - C1 - P1 - I1.
        strSQL = "SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName"
        strSQL = strSQL + " From ProductMaster"
        strSQL = strSQL + " WHERE YNActive = -1"
        ' Ordering by the same expression sorts the list by the joined label text.
        strSQL = strSQL + " ORDER BY (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName)"
        dttblfull = cmn.load_datatable(strSQL)
        ' MainProductID is the value btnsearch_Click reads to show a single row.
        Me.cmbfullproduct.DataSource = dttblfull
        Me.cmbfullproduct.DisplayMember = "ProdName"
        Me.cmbfullproduct.ValueMember = "MainProductID"
        Me.cmbfullproduct.Text = ""


    End Sub
    ''' <summary>
    ''' Rebuilds the grid with every ProductMaster row in group, company, product, item order. Cells
    ''' are added by position: 0 is the serial, 1-4 are the names, 5 the benchmark, 6 Yes/No, 7-10
    ''' the four level ids, 11 MainProductID, 12 HSN and 13 GST. DataGridView_CellClick reads cells
    ''' back by these same indexes, so a change here must match the designer columns and that
    ''' handler.
    ''' </summary>
    Private Sub loaddata()
        ' Clearing first stops a repeated call from appending a second copy of every row.
        Me.DataGridView.Rows.Clear()
        Dim dttbl As DataTable
        Dim strSQL As String
        strSQL = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
        strSQL = strSQL + " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
        strSQL = strSQL + " From ProductMaster"
        strSQL = strSQL + " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
        dttbl = cmn.load_datatable(strSQL)
        If dttbl.Rows.Count > 0 Then
            ' Column 0 shows a running count that starts at 1 for each load, not the
            ' MainProductID.
            Dim strSLNo As String = 0
            For a As Integer = 0 To dttbl.Rows.Count - 1
                strSLNo = strSLNo + 1
                ' IIf takes YNActive's text as a Boolean. "-1", the value this form writes for
                ' active, shows as Yes and "0" shows as No.
                DataGridView.Rows.Add(strSLNo, dttbl.Rows(a)("GroupName").ToString, dttbl.Rows(a)("ProductCompanyName").ToString, dttbl.Rows(a)("ProductName").ToString, dttbl.Rows(a)("ItemName").ToString, dttbl.Rows(a)("BenchMark").ToString, IIf(dttbl.Rows(a)("YNActive").ToString, "Yes", "No"), dttbl.Rows(a)("GroupID").ToString, dttbl.Rows(a)("ProductCompanyID").ToString, dttbl.Rows(a)("ProductID").ToString, dttbl.Rows(a)("ProductItemID").ToString, dttbl.Rows(a)("MainProductID").ToString, dttbl.Rows(a)("HSNCode").ToString, dttbl.Rows(a)("GSTPerc").ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to add mode: chk becomes 1, active is ticked, the combos and grid are
    ''' reloaded and the free-text boxes are emptied. HSN and GST are unlocked again because a group
    ''' lookup may have made them read-only. loadcombo also rebinds the group combo, undoing
    ''' loadcombo_foredit.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        chk = 1
        chkynactive.Checked = True
        Me.btnAdd.Text = "Add"
        loadcombo()
        Call loaddata()
        txtbenchmark.Text = ""

        txthsncode.Text = ""
        txtgstperc.Text = ""
        txthsncode.ReadOnly = False
        txtgstperc.ReadOnly = False
    End Sub
    ''' <summary>
    ''' Closes this form and shows MainFrm with the user and office ids passed back through its
    ''' properties. Load and btnAdd_Click also call it when a permission check fails.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    ''' <summary>
    ''' Shows only the row whose MainProductID is selected in cmbfullproduct, using the same cell
    ''' layout as loaddata, so editing from a search result works the same way.
    ''' </summary>
    Private Sub btnsearch_Click(sender As System.Object, e As System.EventArgs) Handles btnsearch.Click
        '(5)
        Me.DataGridView.Rows.Clear()

        Dim dttbl As DataTable
        Dim strSQL As String
        strSQL = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
        strSQL = strSQL + " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
        strSQL = strSQL + " From ProductMaster"
        ' Val and CStr turn the selected id into digits; for example, a selected value of 17 gives
        ' WHERE MainProductID=17.
        strSQL = strSQL + " WHERE MainProductID=" + CStr(Val(Me.cmbfullproduct.SelectedValue))
        strSQL = strSQL + " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
        dttbl = cmn.load_datatable(strSQL)
        If dttbl.Rows.Count > 0 Then
            Dim strSLNo As String = 0
            For a As Integer = 0 To dttbl.Rows.Count - 1
                strSLNo = strSLNo + 1
                DataGridView.Rows.Add(strSLNo, dttbl.Rows(a)("GroupName").ToString, dttbl.Rows(a)("ProductCompanyName").ToString, dttbl.Rows(a)("ProductName").ToString, dttbl.Rows(a)("ItemName").ToString, dttbl.Rows(a)("BenchMark").ToString, IIf(dttbl.Rows(a)("YNActive").ToString, "Yes", "No"), dttbl.Rows(a)("GroupID").ToString, dttbl.Rows(a)("ProductCompanyID").ToString, dttbl.Rows(a)("ProductID").ToString, dttbl.Rows(a)("ProductItemID").ToString, dttbl.Rows(a)("MainProductID").ToString, dttbl.Rows(a)("HSNCode").ToString, dttbl.Rows(a)("GSTPerc").ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' This handles LostFocus despite its name. In edit mode it only upper-cases. It narrows the
    ''' company list to the typed group. HSN and GST are taken from the group's first existing row.
    ''' A group with no rows leaves both boxes and their ReadOnly state as they were.
    ''' </summary>
    Private Sub cmbgroupid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbgroupid.LostFocus
        If cmbgroupid.Text <> "" Then
            cmbgroupid.Text = cmbgroupid.Text.ToUpper
            If chk = 2 Then Exit Sub

            '(2)
            Dim dttableCOMP As DataTable
            Dim strSQL As String = ""

            strSQL = "Select distinct ProductCompanyID, ProductCompanyName from ProductMaster "
            strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' order by ProductCompanyName, ProductCompanyID"
            dttableCOMP = cmn.load_datatable(strSQL)
            ' Rebinding replaces the whole company list with only that group's companies, and Text
            ' is then blanked so a company is chosen afresh.
            Me.cmbcompid.DataSource = dttableCOMP
            Me.cmbcompid.ValueMember = "ProductCompanyID"
            Me.cmbcompid.DisplayMember = "ProductCompanyName"
            Me.cmbcompid.Text = ""

            'load gstperc and hsncode if exists for a group
            Dim dttbl As DataTable
            ' There is no ORDER BY, so which of the group's rows supplies HSN and GST depends on
            ' the order in which the database returns them.
            strSQL = "Select HSNCode, GSTPerc from ProductMaster where GroupName='" + SqlText(cmbgroupid.Text) + "'"
            dttbl = cmn.load_datatable(strSQL)
            If dttbl.Rows.Count > 0 Then
                txthsncode.Text = dttbl.Rows(0)("HSNCode").ToString
                txtgstperc.Text = dttbl.Rows(0)("GSTPerc").ToString

                'If a gst and gstperc exists for a group then make it not editable
                If txthsncode.Text <> "" Then
                    txthsncode.ReadOnly = True
                    txtgstperc.ReadOnly = True
                Else
                    txthsncode.ReadOnly = False
                    txtgstperc.ReadOnly = False
                End If
            End If


        End If

    End Sub
    ''' <summary>
    ''' When adding, Enter with a group name does the same company filter and HSN/GST lookup as the
    ''' LostFocus handler, then moves on to the HSN box. In edit mode it only upper-cases and moves
    ''' on. With an empty group, focus stays put.
    ''' </summary>
    Private Sub cmbgroupid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbgroupid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab

                If cmbgroupid.Text <> "" Then
                    cmbgroupid.Text = cmbgroupid.Text.ToUpper

                    If chk = 1 Then


                        ' Moving focus at the end also raises cmbgroupid's LostFocus, which
                        ' repeats this lookup with the same text.
                        cmbgroupid.Text = cmbgroupid.Text.ToUpper

                        '(2)
                        Dim dttableCOMP As DataTable
                        Dim strSQL As String = ""

                        strSQL = "Select distinct ProductCompanyID, ProductCompanyName from ProductMaster "
                        strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' order by ProductCompanyName, ProductCompanyID"
                        dttableCOMP = cmn.load_datatable(strSQL)
                        Me.cmbcompid.DataSource = dttableCOMP
                        Me.cmbcompid.ValueMember = "ProductCompanyID"
                        Me.cmbcompid.DisplayMember = "ProductCompanyName"
                        Me.cmbcompid.Text = ""

                        'load gstperc and hsncode if exists for a group
                        Dim dttbl As DataTable
                        strSQL = "Select HSNCode, GSTPerc from ProductMaster where GroupName='" + SqlText(cmbgroupid.Text) + "'"
                        dttbl = cmn.load_datatable(strSQL)
                        If dttbl.Rows.Count > 0 Then
                            txthsncode.Text = dttbl.Rows(0)("HSNCode").ToString
                            txtgstperc.Text = dttbl.Rows(0)("GSTPerc").ToString

                            'If a gst and gstperc exists for a group then make it not editable
                            If txthsncode.Text <> "" Then
                                txthsncode.ReadOnly = True
                                txtgstperc.ReadOnly = True
                            Else
                                txthsncode.ReadOnly = False
                                txtgstperc.ReadOnly = False
                            End If
                        End If


                    End If
                    ' Keyboard order while entering a product is group, HSN, GST, company,
                    ' product, item, benchmark, driven by these KeyDown handlers.
                    txthsncode.Focus()
                End If

        End Select
    End Sub

    Private Sub txthsncode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthsncode.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                txtgstperc.Focus()
        End Select
    End Sub

    Private Sub txtgstperc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtgstperc.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                ' GST leads on to the company rather than back to the group, because the group is
                ' already chosen.
                cmbcompid.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Narrows the product list to products stored under both the group text and this company name.
    ''' It reads cmbgroupid.Text as it stands now, so the group must already be entered. In edit
    ''' mode it only upper-cases.
    ''' </summary>
    Private Sub cmbcompid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcompid.LostFocus
        If cmbcompid.Text <> "" Then
            cmbcompid.Text = cmbcompid.Text.ToUpper
            If chk = 2 Then Exit Sub

            '(2)
            Dim dttablePROD As DataTable
            Dim strSQL As String
            strSQL = "Select distinct ProductID, ProductName from ProductMaster "
            ' Both names are matched exactly, and since the group and company boxes were
            ' upper-cased, stored names compare against upper-case text.
            strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName = '" + SqlText(cmbcompid.Text) + "' order by ProductName, ProductID"
            dttablePROD = cmn.load_datatable(strSQL)
            Me.cmbprodid.DataSource = dttablePROD
            Me.cmbprodid.ValueMember = "ProductID"
            Me.cmbprodid.DisplayMember = "ProductName"
            Me.cmbprodid.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Keyboard path for the company: when adding, it does the same product filter as the LostFocus
    ''' handler, then moves to the product combo.
    ''' </summary>
    Private Sub cmbcompid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbcompid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbcompid.Text <> "" Then
                    cmbcompid.Text = cmbcompid.Text.ToUpper

                    If chk = 1 Then
                        '(2)
                        Dim dttablePROD As DataTable
                        Dim strSQL As String
                        strSQL = "Select distinct ProductID, ProductName from ProductMaster "
                        strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName = '" + SqlText(cmbcompid.Text) + "' order by ProductName, ProductID"
                        dttablePROD = cmn.load_datatable(strSQL)
                        Me.cmbprodid.DataSource = dttablePROD
                        Me.cmbprodid.ValueMember = "ProductID"
                        Me.cmbprodid.DisplayMember = "ProductName"
                        Me.cmbprodid.Text = ""
                    End If
                    cmbprodid.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Narrows the item list to items already stored under this exact group, company and product
    ''' name. A new product therefore leaves the item combo empty, ready for a typed name.
    ''' </summary>
    Private Sub cmbprodid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbprodid.LostFocus
        If cmbprodid.Text <> "" Then
            cmbprodid.Text = cmbprodid.Text.ToUpper
            If chk = 2 Then Exit Sub

            '(3)
            Dim dttableITM As DataTable
            Dim strSQL As String
            strSQL = "Select distinct ProductItemID, ItemName from ProductMaster "
            strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName = '" + SqlText(cmbcompid.Text) + "' and ProductName='" + SqlText(cmbprodid.Text) + "'"
            strSQL = strSQL + " order by ItemName, ProductItemID"
            dttableITM = cmn.load_datatable(strSQL)
            Me.cmbitemid.DataSource = dttableITM
            Me.cmbitemid.ValueMember = "ProductItemID"
            Me.cmbitemid.DisplayMember = "ItemName"
            Me.cmbitemid.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Keyboard path for the product: when adding, it does the same item filter as the LostFocus
    ''' handler, then moves to the item combo.
    ''' </summary>
    Private Sub cmbprodid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbprodid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                If cmbprodid.Text <> "" Then
                    cmbprodid.Text = cmbprodid.Text.ToUpper

                    If chk = 1 Then
                        '(3)
                        Dim dttableITM As DataTable
                        Dim strSQL As String
                        strSQL = "Select distinct ProductItemID, ItemName from ProductMaster "
                        strSQL = strSQL + " where GroupName='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName = '" + SqlText(cmbcompid.Text) + "' and ProductName='" + SqlText(cmbprodid.Text) + "'"
                        strSQL = strSQL + " order by ItemName, ProductItemID"
                        dttableITM = cmn.load_datatable(strSQL)
                        Me.cmbitemid.DataSource = dttableITM
                        Me.cmbitemid.ValueMember = "ProductItemID"
                        Me.cmbitemid.DisplayMember = "ItemName"
                        Me.cmbitemid.Text = ""
                    End If

                    cmbitemid.Focus()
                End If

        End Select
    End Sub

    Private Sub cmbitemid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbitemid.LostFocus
        If cmbitemid.Text <> "" Then

        End If
    End Sub

    Private Sub cmbitemid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbitemid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                ' The item is the last level, so no list below it needs filtering and focus goes
                ' straight to the benchmark.
                txtbenchmark.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Returns 0 when every check passes and -1 otherwise. Checks do not stop at the first failure,
    ''' so one click can raise several message boxes. It also writes 0 into an empty benchmark box,
    ''' so the CInt calls in btnAdd_Click always receive a number.
    ''' </summary>
    Private Function verify()
        Dim strsql As String
        Dim varRes As Integer = 0
        ' Only emptiness is checked for the four names; any typed text is accepted even if it is
        ' not in the list.
        If cmbgroupid.Text = "" Then
            MsgBox("Group Name Cannot be Blank")
            varRes = -1
        End If
        If cmbcompid.Text = "" Then
            MsgBox("Company Name Cannot be Blank")
            varRes = -1
        End If
        If cmbprodid.Text = "" Then
            MsgBox("Product Name Cannot be Blank")
            varRes = -1
        End If
        If cmbitemid.Text = "" Then
            MsgBox("Item Name Cannot be Blank")
            varRes = -1
        End If

        If txthsncode.Text = "" Then
            MsgBox("HSN Code Cannot be Blank")
            varRes = -1

        End If
        If IsNothing(txtgstperc.Text) Then
            MsgBox("Gst Perc Cannot be blank")
            varRes = -1
        End If
        ' This IsNumeric test also catches an empty GST box. For example, "" and "abc" both show
        ' the numeric message, while "18" and "5.5" pass.
        If IsNumeric(txtgstperc.Text) Then

        Else
            MsgBox("Gst Perc has to be Numeric")
            varRes = -1
        End If

        ' Applies only when adding: an existing row with the same four names blocks the insert.
        If chk = 1 Then
            Dim dblexistingprod As Double
            strsql = "Select count(MainProductID) from ProductMaster "
            strsql = strsql + " where GroupName='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName = '" + SqlText(cmbcompid.Text) + "' and ProductName='" + SqlText(cmbprodid.Text) + "'"
            strsql = strsql + " and ItemName='" + SqlText(cmbitemid.Text) + "'"
            dblexistingprod = db.SelectData(strsql)
            ' Any count above zero counts as a duplicate.
            If dblexistingprod > 0 Then
                MsgBox("This Combination of Product Item already Exists")
                varRes = -1
            End If
        End If

        ' An empty benchmark becomes 0 and a non-numeric one fails. "12.5" passes here, but CInt
        ' in btnAdd_Click later rounds it to even, giving 12.
        If txtbenchmark.Text = "" Or IsNothing(txtbenchmark.Text) Then
            txtbenchmark.Text = 0
        ElseIf IsNumeric(txtbenchmark.Text) Then

        Else
            MsgBox("Benchmark of this Item has to be numeric")
            varRes = -1
        End If
        Return varRes
    End Function
    ''' <summary>
    ''' Proceeds only if verify returned 0. Add mode needs permission level 1 and works out all five
    ''' ids before inserting. Edit mode needs level 2 and updates the row held in editid.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        If verify() = 0 Then
            Dim intmainprodid As Integer
            Dim strsql As String
            Dim intgroupid As Integer
            Dim varRes As Integer
            Dim intcompid As Integer
            Dim intprodid As Integer
            Dim intitemid As Integer
            Dim intsl As Integer
            If chk = 1 Then
                If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then
                    intmainprodid = 0
                    intgroupid = 0
                    intcompid = 0
                    intprodid = 0
                    intitemid = 0
                    intsl = 0
                    ' On an empty table, every id starts at 1.
                    If db.SelectData("Select count(*) from ProductMaster") = 0 Then
                        intmainprodid = 1
                        intgroupid = 1
                        intcompid = 1
                        intprodid = 1
                        intitemid = 1
                    Else
                        If db.SelectData("Select count(*) from ProductMaster") > 0 Then
                            ' The new MainProductID is the current table maximum plus one; for
                            ' example, a maximum of 41 gives 42.
                            intmainprodid = db.SelectData("Select max(MainProductID) as mid from ProductMaster")
                            intmainprodid = intmainprodid + 1
                        End If


                        'groupid
                        strsql = "Select count(GroupID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "'"
                        ' An existing group name reuses the GroupID stored on its rows. A new name
                        ' gets the table-wide maximum GroupID plus one; for example, groups 1 to 7
                        ' in use gives 8. Group ids are therefore numbered across the whole table.
                        intgroupid = db.SelectData(strsql)
                        If intgroupid > 0 Then
                            intgroupid = db.SelectData("Select GroupID from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "'")
                        Else
                            intgroupid = db.SelectData("Select max(GroupID) as mid from ProductMaster")
                            intgroupid = intgroupid + 1
                        End If

                        'compid
                        strsql = "Select count(ProductCompanyID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                        ' Company ids are numbered within a group. An existing group and company
                        ' pair reuses its id, a new company in an existing group gets that group's
                        ' maximum plus one, and the first company of a new group gets 1. For
                        ' example, a group holding companies 1 and 2 gives 3, while another group
                        ' may also have a company 3.
                        intcompid = db.SelectData(strsql)
                        If intcompid > 0 Then
                            strsql = "Select ProductCompanyID from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                            intcompid = db.SelectData(strsql)
                        Else
                            strsql = "Select count(ProductCompanyID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "'"
                            If db.SelectData(strsql) = 0 Then
                                intcompid = 1
                            Else
                                strsql = "Select max(ProductCompanyID) as mid from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "'"
                                intcompid = db.SelectData(strsql)
                                intcompid = intcompid + 1
                            End If

                        End If

                        'prodid
                        strsql = "Select count(ProductID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                        strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "'"
                        ' Product ids are numbered within the group and company in the same way.
                        ' They are reused if all three names already exist; otherwise the id is
                        ' the maximum under that group and company plus one, or 1 when the pair
                        ' has no rows yet.
                        intprodid = db.SelectData(strsql)
                        If intprodid > 0 Then
                            strsql = "Select ProductID from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                            strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "'"
                            intprodid = db.SelectData(strsql)
                        Else
                            strsql = "Select count(ProductID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                            If db.SelectData(strsql) = 0 Then
                                intprodid = 1
                            Else
                                strsql = "Select max(ProductID) as mid from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                                intprodid = db.SelectData(strsql)
                                intprodid = intprodid + 1
                            End If
                        End If

                        'itemprodid
                        strsql = "Select count(ProductItemID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                        strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "' and ItemName ='" + SqlText(cmbitemid.Text) + "'"
                        ' Item ids follow the same pattern one level down. verify has just
                        ' rejected an existing four-name combination, so this count is normally 0
                        ' and a new item id is made.
                        intitemid = db.SelectData(strsql)
                        If intitemid > 0 Then
                            strsql = "Select ProductItemID from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                            strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "' and ItemName ='" + SqlText(cmbitemid.Text) + "'"
                            intitemid = db.SelectData(strsql)
                        Else
                            strsql = "Select count(ProductItemID) from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                            strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "'"
                            If db.SelectData(strsql) = 0 Then
                                intitemid = 1
                            Else
                                strsql = "Select max(ProductItemID) as mid from ProductMaster where GroupName ='" + SqlText(cmbgroupid.Text) + "' and ProductCompanyName ='" + SqlText(cmbcompid.Text) + "'"
                                strsql = strsql + " and ProductName ='" + SqlText(cmbprodid.Text) + "'"
                                intitemid = db.SelectData(strsql)
                                intitemid = intitemid + 1
                            End If
                        End If


                    End If
                    Try
                        ' Any exception from the insert is treated as a failed result of -1, and
                        ' only a return value of 0 is reported as success. The active flag is
                        ' written as -1 or 0, which loaddata shows as Yes or No.
                        intsl = db.insrtProduct(intmainprodid, intgroupid, intcompid, intprodid, intitemid, cmbgroupid.Text, cmbcompid.Text, cmbprodid.Text, cmbitemid.Text, CInt(txtbenchmark.Text), IIf(chkynactive.Checked, -1, 0), txtUsrId.Text, dttransdate.Text, txthsncode.Text, txtgstperc.Text)
                    Catch ex As Exception
                        intsl = -1
                    End Try


                    If intsl = 0 Then
                        MsgBox("Product Created Successfully", MsgBoxStyle.Information)
                    Else
                        MsgBox("Error creating Product. Try Again")
                    End If
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    btnclose_Click(Nothing, e)
                End If

            ElseIf chk = 2 Then
                ' Updating needs permission level 2, separate from the level 1 needed for adding.
                If db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then
                    varRes = 0

                    ' Updates are keyed by the MainProductID of the row picked for edit in
                    ' DataGridView_CellClick. The ids stay as they are and the four names are
                    ' written again.
                    varRes = db.UpdtProduct(editid, cmbgroupid.Text, cmbcompid.Text, cmbprodid.Text, cmbitemid.Text, CInt(txtbenchmark.Text), IIf(chkynactive.Checked, -1, 0), txtUsrId.Text, dttransdate.Text, txthsncode.Text, txtgstperc.Text)
                    If varRes = 0 Then
                        MsgBox("Product Update Successfully", MsgBoxStyle.Information)
                    Else
                        MsgBox("Error Updating Product. Try Again")
                    End If
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    btnclose_Click(Nothing, e)
                End If
            End If

            ' Runs after both add and edit, whether or not the save succeeded, so the form returns
            ' to add mode and the grid shows the saved state.
            btnCancel_Click(Nothing, e)
        End If

    End Sub
    ''' <summary>
    ''' Rebinds only the group combo, using the same query as loadcombo but without blanking Text.
    ''' DataGridView_CellClick then sets its value and text from the chosen row and rebuilds the
    ''' other three lists itself, filtered by id rather than by name.
    ''' </summary>
    Private Sub loadcombo_foredit()
        Dim dttblgrp As DataTable
        Dim strSQL As String
        strSQL = "Select distinct GroupID, GroupName from ProductMaster order by GroupName, GroupID"
        dttblgrp = cmn.load_datatable(strSQL)
        Me.cmbgroupid.DataSource = dttblgrp
        Me.cmbgroupid.DisplayMember = "GroupName"
        Me.cmbgroupid.ValueMember = "GroupID"
    End Sub
    ''' <summary>
    ''' Acts only when cell 14 of the current row is selected and the user confirms; clicks on any
    ''' other column do nothing. The row's ids and names are copied into the boxes, and the company,
    ''' product and item lists are rebuilt by GroupID, ProductCompanyID and ProductID so each combo
    ''' can select the row's own id.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        'Load details for edit
        If DataGridView.CurrentRow.Cells(14).Selected Then
            If MsgBox("Do you want to Edit this record", MsgBoxStyle.YesNo, "Trader") = MsgBoxResult.Yes Then
                ' chk is set to 2 before any box changes, so later focus changes on the combos
                ' only upper-case and do not refilter or clear the loaded lists.
                chk = 2
                ' Cell 11 is MainProductID in the grid layout built by loaddata and
                ' btnsearch_Click.
                editid = DataGridView.CurrentRow.Cells(11).Value
                Call loadcombo_foredit()

                MsgBox("Only Benchmark, Name of Product and YNActive can be changed", MsgBoxStyle.Information)
                ' SelectedValue comes from GroupID in cell 7, and the company query below filters
                ' on it. Text is then set to the displayed name from cell 1.
                cmbgroupid.SelectedValue = DataGridView.CurrentRow.Cells(7).Value
                cmbgroupid.Text = DataGridView.CurrentRow.Cells(1).Value
                cmbcompid.Text = DataGridView.CurrentRow.Cells(2).Value
                cmbprodid.Text = DataGridView.CurrentRow.Cells(3).Value
                cmbitemid.Text = DataGridView.CurrentRow.Cells(4).Value
                cmbitemid.SelectedValue = DataGridView.CurrentRow.Cells(10).Value
                txtbenchmark.Text = DataGridView.CurrentRow.Cells(5).Value
                txthsncode.Text = DataGridView.CurrentRow.Cells(12).Value
                txtgstperc.Text = DataGridView.CurrentRow.Cells(13).Value

                ' Cell 6 holds the Yes/No text that loaddata made from YNActive.
                If DataGridView.CurrentRow.Cells(6).Value = "Yes" Then
                    chkynactive.Checked = True
                Else
                    chkynactive.Checked = False
                End If


                Dim dttableCOMP As DataTable
                Dim strSQL As String = ""

                strSQL = "Select distinct ProductCompanyID, ProductCompanyName from ProductMaster "
                ' The id is inserted unquoted through CStr; for example, group 3 gives WHERE
                ' GroupID =3.
                strSQL = strSQL + " where GroupID =" + CStr(cmbgroupid.SelectedValue) + " order by ProductCompanyName, ProductCompanyID"
                dttableCOMP = cmn.load_datatable(strSQL)
                Me.cmbcompid.DataSource = dttableCOMP
                Me.cmbcompid.ValueMember = "ProductCompanyID"
                Me.cmbcompid.DisplayMember = "ProductCompanyName"
                ' Selecting the row's company id from cell 8 is what the product query filters on,
                ' and the product id in turn feeds the item query. The three blocks must therefore
                ' run in the order company, product, item.
                Me.cmbcompid.SelectedValue = CInt(DataGridView.CurrentRow.Cells(8).Value)

                '(3)
                Dim dttablePROD As DataTable
                strSQL = "Select distinct ProductID, ProductName from ProductMaster "
                strSQL = strSQL + " where GroupID =" + CStr(cmbgroupid.SelectedValue) + " and ProductCompanyID = " + CStr(cmbcompid.SelectedValue) + " order by ProductName, ProductID"
                dttablePROD = cmn.load_datatable(strSQL)
                Me.cmbprodid.DataSource = dttablePROD
                Me.cmbprodid.ValueMember = "ProductID"
                Me.cmbprodid.DisplayMember = "ProductName"
                Me.cmbprodid.SelectedValue = CInt(DataGridView.CurrentRow.Cells(9).Value)

                Dim dttableITM As DataTable
                strSQL = "Select distinct ProductItemID, ItemName from ProductMaster "
                strSQL = strSQL + " where GroupID =" + CStr(cmbgroupid.SelectedValue) + " and ProductCompanyID = " + CStr(cmbcompid.SelectedValue) + " and ProductID=" + CStr(cmbprodid.SelectedValue)
                strSQL = strSQL + " order by ItemName, ProductItemID"
                dttableITM = cmn.load_datatable(strSQL)
                Me.cmbitemid.DataSource = dttableITM
                Me.cmbitemid.ValueMember = "ProductItemID"
                Me.cmbitemid.DisplayMember = "ItemName"
                ' Cell 10 holds the ProductItemID, which selects the row's own item in the rebuilt
                ' list.
                Me.cmbitemid.SelectedValue = CInt(DataGridView.CurrentRow.Cells(10).Value)

                ' The button shows Update until btnCancel_Click, which btnAdd_Click also calls
                ' after saving, sets it back to Add.
                Me.btnAdd.Text = "Update"

            End If
        End If
    End Sub

End Class
