''' <summary>
''' Records damaged stock: the user picks a godown and a product, sees that item's current stock,
''' and collects validated lines in a grid. Submitting writes one damage header, then for each grid
''' line a detail row, a stock transaction and a StockMain update. Load checks permissions, fills
''' both combos and builds the damage number, and a successful save moves the bill counter on before
''' the form is cleared and reloaded. The chk and dblclick flags are shared by add, verify and
''' submit, and grid columns are read back by index (0 running number, 1 product text, 2 quantity, 3
''' narration, 4 to 8 godown, group, company, product and item ids, 9 main product id, 11 office
''' id). On failure, the rows for the new damage id are deleted and undostock rolls stock back from
''' the first transaction id noted before writing.
''' </summary>
Public Class DamageItemAdd

    Private cmn As New clsComn
    Private db As New clsDB
    ''' <summary>
    ''' Set to 1 on load; add and submit do their work only while it is 1, and verify runs its
    ''' duplicate check only then.
    ''' </summary>
    Private chk As Integer
    Private cmb As New ComboBox
    ''' <summary>
    ''' 0 means btnadd appends a new grid row; -1, set by the edit prompt in the grid click handler,
    ''' makes btnadd overwrite the current row and then return to 0.
    ''' </summary>
    Private dblclick As Integer = 0
    Private Moduleid As Integer = 0
    ''' <summary>
    ''' Running line number kept as text and written to grid column 0; each add converts it, adds
    ''' one and stores it back, so "2" becomes "3".
    ''' </summary>
    Private c As String = 0

    ''' <summary>
    ''' ORs one extra class-style bit into the creation parameters the base form supplies, before
    ''' the window handle is made.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
    Private _passedText As String
    ''' <summary>
    ''' Setting it also fills txtUsrId, which the permission checks and the damage header insert
    ''' read.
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
    ''' Setting it also fills txtofficeid, the company id used in the stock lookups and stored in
    ''' grid column 11.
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
    ''' <summary>
    ''' Runs once on open: combo setup, window title, then the permission gate that decides whether
    ''' the form is usable at all.
    ''' </summary>
    Private Sub DamageItemAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmn.ComboPick(Me)
        chk = 1
        Me.Text = db.getheader
        Moduleid = 15         'Damage Entry

        ' Any one of the four permission kinds for the module is enough to open the form; saving
        ' later requires kind 1 specifically.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            loadcombo()
            getorderno()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' Without permission the form closes itself and hands the user and office back to the
            ' main form.
            btnclose_Click(Nothing, e)
        End If

    End Sub
    ''' <summary>
    ''' Clears the grid and inputs and reloads both lists and the damage number; submit calls it at
    ''' the end so the next entry starts fresh.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        btnreset_Click(Nothing, e)
        loadcombo()
        getorderno()
    End Sub
    ''' <summary>
    ''' Passes the user and office back before showing the main form, so that form keeps the same
    ''' session values.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    ''' <summary>
    ''' Builds the damage number as financial-year start, "/", a prefix, "/", and the bill number
    ''' padded to four digits.
    ''' </summary>
    Private Sub getorderno()
        Dim billnoid As Integer
        ' The stored counter is read here; only a successful submit moves it on, so reopening
        ' after a failed save reuses the same number.
        billnoid = db.getBillnumber(3)
        Dim tmpyr As Integer
        ' Months January to March count toward the year before: an entry in February of year Y
        ' gives Y-1, one in April gives Y.
        If Month(Convert.ToDateTime(dtdmgentrydate.Text)) <= 3 Then
            tmpyr = Year(Convert.ToDateTime(dtdmgentrydate.Text))
            tmpyr = tmpyr - 1
        Else
            tmpyr = Year(Convert.ToDateTime(dtdmgentrydate.Text))
        End If

        ' With a counter of 7 the last part is "0007"; Format keeps every digit of a number longer
        ' than four, so 12345 stays "12345".
        txtdamgeno.Text = (tmpyr & "/") + db.getprefix(3) + "/" + Format(Val(billnoid), "0000")
    End Sub
    ''' <summary>
    ''' Fills both combos from their tables and blanks their text so nothing looks chosen until the
    ''' user picks.
    ''' </summary>
    Private Sub loadcombo()
        Dim query As String
        Dim dt1 As DataTable

        'Load Product   
        query = "SELECT MainProductID, (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName) AS ProdName"
        query = query & " From ProductMaster"
        query = query & " WHERE YNActive = -1"
        query = query & " ORDER BY (GroupName +"" - ""+ ProductCompanyName +"" - ""+ ProductName +"" - ""+ ItemName)"

        ' Only active products are listed, each shown as group, company, product and item joined
        ' by " - " and keyed by MainProductID.
        dt1 = cmn.load_datatable(query)
        cmbprodname.DataSource = dt1
        cmbprodname.DisplayMember = "Prodname"
        cmbprodname.ValueMember = "MainProductID"
        ' Clearing the text after binding stops the first row from showing as if it had already
        ' been picked.
        cmbprodname.Text = ""
        '----load Godown------
        Dim dt As DataTable
        dt = cmn.load_datatable("Select GodownID, GodownName from GodownMaster order by GodownName")
        cmbgodownid.DataSource = dt
        cmbgodownid.DisplayMember = "GodownName"
        cmbgodownid.ValueMember = "Godownid"
        cmbgodownid.Text = ""
    End Sub
    ''' <summary>
    ''' Although named for selection changes, it runs when the product combo loses focus; it copies
    ''' the product's key ids into the hidden text boxes and loads the godown's stock.
    ''' </summary>
    Private Sub cmbprodname_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbprodname.LostFocus
        Dim dt As DataTable
        Dim prdsql As String
        ' Nothing is looked up while no list entry matches the typed text.
        If cmbprodname.SelectedValue Is Nothing Then Exit Sub
        prdsql = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
        prdsql = prdsql & " ProductID, ProductItemID, YNActive, BenchMark"
        prdsql = prdsql & " From ProductMaster"
        prdsql = prdsql & " WHERE MainProductID=" & cmbprodname.SelectedValue
        prdsql = prdsql & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
        dt = cmn.load_datatable(prdsql)
        ' A product id missing from the master leaves the earlier ids and stock display unchanged.
        If dt.Rows.Count = 0 Then Exit Sub

        ' The chosen godown id is copied here because verify's duplicate check and a new grid row
        ' both read it from this box.
        txtgodownid.Text = cmbgodownid.SelectedValue
        txtgroupid.Text = dt.Rows(0)("GroupID").ToString
        txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString
        txtproductid.Text = dt.Rows(0)("ProductID").ToString
        txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString
        txtprodmainid.Text = dt.Rows(0)("MainProductID").ToString
        Dim tmp As String
        Dim tmp1 As Integer
        ' A StockMain row must exist for this office, godown and full product key; the count query
        ' checks that before the value is read.
        tmp = "Select count(StockID) from StockMain where CompanyID =" & Me.txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
        tmp = tmp & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
        If db.SelectData(tmp) > 0 Then
            tmp = "Select StockValue from StockMain where CompanyID =" & Me.txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
            tmp = tmp & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
            tmp1 = db.SelectData(tmp)
            ' The stock value is read into an Integer before it is shown.
            txtcurrstock.Text = tmp1
            txtcurrstock.BackColor = Color.White
        Else
            MsgBox("Initial Stock Not Inserted. Cannot Add this product for Damage")
            txtcurrstock.Text = ""
            ' Red is the marker verify checks to refuse the line, so the colour must be set
            ' whenever no stock row exists.
            txtcurrstock.BackColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Clears the entry fields but leaves the grid, the damage number and the date as they are.
    ''' </summary>
    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        txtgodownid.Text = ""
        txtgroupid.Text = ""
        txtcompid.Text = ""
        txtproductid.Text = ""
        txtproditmid.Text = ""
        txtprodmainid.Text = ""
        txtcurrstock.Text = ""
        txtquanity.Text = ""
        cmbgodownid.Text = ""
        cmbprodname.Text = ""
        txtnaration.Text = ""
    End Sub
    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        btnclose_Click(Nothing, e)
    End Sub
    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        btnsubmit_Click(Nothing, e)
    End Sub
    ''' <summary>
    ''' Reads StockValue by product id alone and shows 0 when no product is set or the lookup comes
    ''' back empty.
    ''' </summary>
    Private Sub getstock(ByVal prodid As Integer, ByVal forwhat As Integer)
        Dim tmp1 As String
        If Me.txtproductid.Text <> "" Then
            tmp1 = db.SelectData("Select StockValue from StockMain where ProductId=" & prodid)
            If tmp1 = "" Then
                txtcurrstock.Text = 0
            Else
                txtcurrstock.Text = tmp1
            End If
        Else
            txtcurrstock.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' verify must return 0 before anything is written; after either an add or an edit the fields
    ''' are cleared and focus goes back to the godown combo.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If verify() <> 0 Then
            Exit Sub
        Else
            ' The append path runs only in normal mode; in edit mode the current row is
            ' overwritten instead.
            If chk = 1 And dblclick = 0 Then
                Dim tmp(20) As String
                c = CDbl(c) + 1

                tmp(0) = c
                tmp(1) = cmbprodname.Text
                tmp(2) = txtquanity.Text
                tmp(3) = txtnaration.Text
                tmp(4) = txtgodownid.Text
                tmp(5) = txtgroupid.Text
                tmp(6) = txtcompid.Text
                tmp(7) = txtproductid.Text
                tmp(8) = txtproditmid.Text
                tmp(9) = txtprodmainid.Text
                tmp(11) = txtofficeid.Text

                ' Index 10 is left empty, and index 12 onward is never filled.
                Me.DataGridView.Rows.Add(tmp)
            Else
                ' Edit mode came from the grid click prompt, so CurrentRow is still the row loaded
                ' into the fields.
                If dblclick = -1 Then
                    Me.DataGridView.CurrentRow.Cells(1).Value = cmbprodname.Text
                    Me.DataGridView.CurrentRow.Cells(2).Value = txtquanity.Text
                    Me.DataGridView.CurrentRow.Cells(3).Value = txtnaration.Text
                    ' In an edit the godown id comes straight from the combo's value rather than
                    ' from txtgodownid.
                    Me.DataGridView.CurrentRow.Cells(4).Value = cmbgodownid.SelectedValue
                    Me.DataGridView.CurrentRow.Cells(5).Value = txtgroupid.Text
                    Me.DataGridView.CurrentRow.Cells(6).Value = txtcompid.Text
                    Me.DataGridView.CurrentRow.Cells(7).Value = txtproductid.Text
                    Me.DataGridView.CurrentRow.Cells(8).Value = txtproditmid.Text
                    Me.DataGridView.CurrentRow.Cells(9).Value = txtprodmainid.Text
                    Me.DataGridView.CurrentRow.Cells(11).Value = txtofficeid.Text
                    dblclick = 0
                End If
            End If
        End If
        btnreset_Click(Nothing, e)
        cmbgodownid.Focus()
    End Sub
    ''' <summary>
    ''' Clicking a cell in column 10 offers to load that row back into the fields for editing.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        If DataGridView.CurrentRow.Cells(10).Selected Then
            If MsgBox("Do You want to edit this selected Record ?", vbQuestion + vbYesNo, "Trader") = vbYes Then
                dblclick = -1
                cmbprodname.Text = DataGridView.CurrentRow.Cells(1).Value
                txtquanity.Text = DataGridView.CurrentRow.Cells(2).Value
                txtnaration.Text = DataGridView.CurrentRow.Cells(3).Value
                cmbgodownid.SelectedValue = DataGridView.CurrentRow.Cells(4).Value
                cmbgodownid.Text = db.getGodown(DataGridView.CurrentRow.Cells(4).Value)  'used in cmbprodname_SelectedIndexChanged
                txtgroupid.Text = DataGridView.CurrentRow.Cells(5).Value
                txtcompid.Text = DataGridView.CurrentRow.Cells(6).Value
                txtproductid.Text = DataGridView.CurrentRow.Cells(7).Value
                txtproditmid.Text = DataGridView.CurrentRow.Cells(8).Value
                txtprodmainid.Text = DataGridView.CurrentRow.Cells(9).Value
                ' The product lookup runs again so the key ids and the stock display match the
                ' godown and product just restored.
                Call cmbprodname_SelectedIndexChanged(Nothing, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every check runs and shows its own message, so several boxes can appear in a row; the result
    ''' is 0 only when all pass, otherwise -1.
    ''' </summary>
    Private Function verify()
        Dim tmp As String
        Dim temp As Integer = 0
        'Check Product
        If txtquanity.Text = "" Then
            MsgBox("Quantity cannot be blank")
            temp = -1
        End If
        If IsNumeric(txtquanity.Text) Then

        Else
            MsgBox("Quantity has to be numeric")
            temp = -1
        End If
        If txtprodmainid.Text = "" Then
            MsgBox("Product Not selected Properly")
            temp = -1

        End If
        If txtcurrstock.Text = "" Then
            MsgBox("No Group/ Caompany/ Model/ Item selected Properly")
            temp = -1

        End If
        If txtquanity.Text = "" Then
            MsgBox("No Quanity entered in Item For Damage")
            temp = -1

        End If
        If txtcurrstock.BackColor = Color.Red Then
            MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
            temp = -1
        End If
        ' The godown must match a GodownMaster name exactly; single quotes are doubled so a name
        ' containing one still forms valid SQL.
        tmp = "Select count(GodownID) from GodownMaster where GodownName='" & Replace(cmbgodownid.Text, "'", "''") & "'"
        If db.SelectData(tmp) = 0 Then
            MsgBox("Godown has to be taken from List")
            temp = -1
        End If
        ' When no product is selected, If falls back to 0, so the count finds no row and the
        ' product error is shown.
        tmp = "SELECT count(MainProductID) From ProductMaster WHERE MainProductID=" & If(cmbprodname.SelectedValue, 0)
        If db.SelectData(tmp) = 0 Then
            MsgBox("Product has to be taken from List")
            temp = -1
        End If

        ' Only new lines are checked for duplicates: a grid row with the same godown, group,
        ' company, product and item ids is refused, while an edit may keep its own key.
        If chk = 1 And dblclick = 0 And db.SelectData(tmp) > 0 Then

            For i As Integer = 0 To Me.DataGridView.Rows.Count - 1
                If DataGridView.Rows(i).Cells(4).Value = txtgodownid.Text Then
                    If DataGridView.Rows(i).Cells(5).Value = txtgroupid.Text Then
                        If DataGridView.Rows(i).Cells(6).Value = txtcompid.Text Then
                            If DataGridView.Rows(i).Cells(7).Value = txtproductid.Text Then
                                If DataGridView.Rows(i).Cells(8).Value = txtproditmid.Text Then
                                    MsgBox("Product already added", vbInformation, "Trader")
                                    temp = -1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        ' With no office id the form closes through the close button, though the verify result is
        ' still returned.
        If txtofficeid.Text = "" Then
            btnclose.PerformClick()
        End If
        Return temp
    End Function
    ''' <summary>
    ''' Saves the grid as one damage entry; every failure path deletes the header and details for
    ''' the new damage id, and the errend path and outer catch also call undostock.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If chk = 1 Then

            ' Saving needs permission kind 1 even though the form opens with any of the four
            ' kinds.
            If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then
                If DataGridView.Rows.Count > 0 Then
                    Dim tmpdamgid As Double = 0
                    Dim tmpdamgetailid As Double = 0
                    Dim ret As Integer = 0
                    Dim usrid As Integer = 0
                    Dim tmprate As Double = 0
                    Dim tmpstktrnid As Double = 0
                    Dim tmpopnnqutty As Double = 0
                    Dim tmpclosinstck As Double = 0
                    Dim tmpquntty As Double = 0
                    Dim tmpstck As Double = 0
                    Dim tmptrancode As String = db.getTransactioncode(6)
                    ' The next transaction id is taken before anything is written, marking where
                    ' this entry's stock rows start: if the highest id is 120, rollback removes
                    ' 121 and above.
                    Dim firststkid As Double = Val(db.SelectData("Select max(StockTransactionID) from StockTransaction")) + 1
                    Try
                        ' A new id is the table's highest plus one, or 1 when the table is empty;
                        ' a highest of 45 gives 46.
                        If db.SelectData("Select count(DamageID) from DamageTableMain") = 0 Then
                            tmpdamgid = 1
                        Else

                            tmpdamgid = db.SelectData("Select max(DamageID) as mid from DamageTableMain")
                            tmpdamgid = tmpdamgid + 1
                        End If

                        ' A return of 0 counts as success; the entry date is passed twice, as
                        ' written in the call.
                        ret = db.insrtDMGMain(tmpdamgid, txtdamgeno.Text, dtdmgentrydate.Text, txtUsrId.Text, dtdmgentrydate.Text)
                        If ret = 0 Then
                            '---insert details-----
                            For i As Integer = 0 To Me.DataGridView.Rows.Count - 1
                                ' The detail id is worked out again for each line because every
                                ' insert raises the table's highest id.
                                If db.SelectData("Select count(DamageDetailID) from DamageTableDetail") = 0 Then
                                    tmpdamgetailid = 1
                                Else
                                    tmpdamgetailid = db.SelectData("Select max(DamageDetailID) as mid from DamageTableDetail")
                                    tmpdamgetailid = tmpdamgetailid + 1
                                End If
                                ' The line number i + 1 numbers the details from 1 in grid order.
                                ret = db.insrtdmgdetail(tmpdamgetailid, tmpdamgid, i + 1, DataGridView.Rows(i).Cells(11).Value, DataGridView.Rows(i).Cells(4).Value, DataGridView.Rows(i).Cells(5).Value, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, DataGridView.Rows(i).Cells(2).Value, DataGridView.Rows(i).Cells(3).Value)
                                ' A failed detail insert removes this entry's rows and jumps to
                                ' errend, where undostock rolls back stock written for earlier
                                ' lines.
                                If ret <> 0 Then
                                    'delete records from detail table
                                    db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                                    db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                                    MsgBox("Error ")
                                    GoTo errend
                                End If
                                'update stock
                                Dim tmp As String
                                Dim tmp1 As Integer
                                Dim tmp2 As Double
                                Try
                                    tmp = "Select StockID from StockMain where CompanyID =" & DataGridView.Rows(i).Cells(11).Value & " and GodownID=" & DataGridView.Rows(i).Cells(4).Value & " and GroupID = " & DataGridView.Rows(i).Cells(5).Value
                                    tmp = tmp & " and ProductCompanyID=" & DataGridView.Rows(i).Cells(6).Value & " and ProductID =" & DataGridView.Rows(i).Cells(7).Value & " and ProductItemID =" & DataGridView.Rows(i).Cells(8).Value

                                    tmp1 = db.SelectData(tmp)
                                    tmp2 = 0
                                    tmp = "Select StockValue from StockMain where CompanyID =" & DataGridView.Rows(i).Cells(11).Value & " and GodownID=" & DataGridView.Rows(i).Cells(4).Value & " and GroupID = " & DataGridView.Rows(i).Cells(5).Value
                                    tmp = tmp & " and ProductCompanyID=" & DataGridView.Rows(i).Cells(6).Value & " and ProductID =" & DataGridView.Rows(i).Cells(7).Value & " and ProductItemID =" & DataGridView.Rows(i).Cells(8).Value
                                    tmp2 = db.SelectData(tmp)
                                    ' Stock value minus the line quantity is stored in tmpstck;
                                    ' the closing stock written below comes from the transaction
                                    ' history instead.
                                    tmpstck = tmp2 - (Val(DataGridView.Rows(i).Cells(2).Value))
                                    If ret = 0 Then
                                        'insert stock trans
                                        tmpstktrnid = 0
                                        If db.SelectData("Select count(StockTransactionID) from StockTransaction") = 0 Then
                                            tmpstktrnid = 1
                                        Else
                                            tmpstktrnid = db.SelectData("Select max(StockTransactionID) as mid from StockTransaction")
                                            tmpstktrnid = tmpstktrnid + 1
                                        End If
                                        ' The opening quantity for this line is taken from
                                        ' StockTransaction history for the same office, godown and
                                        ' product key, not from StockMain.
                                        Dim tmpopn = "SELECT Last(ClosingStock) AS lastOfClosingStock, Last(TransactionDate) AS LastOfTransactionDate"
                                        tmpopn = tmpopn & " FROM StockTransaction WHERE CompanyID =" & DataGridView.Rows(i).Cells(11).Value & " and GodownID=" & DataGridView.Rows(i).Cells(4).Value
                                        tmpopn = tmpopn & " and GroupID = " & DataGridView.Rows(i).Cells(5).Value
                                        tmpopn = tmpopn & " and ProductCompanyID=" & DataGridView.Rows(i).Cells(6).Value
                                        tmpopn = tmpopn & " and ProductID =" & DataGridView.Rows(i).Cells(7).Value
                                        tmpopn = tmpopn & " and ProductItemID =" & DataGridView.Rows(i).Cells(8).Value
                                        tmpopnnqutty = db.SelectData(tmpopn)
                                        tmpquntty = Val(DataGridView.Rows(i).Cells(2).Value)
                                        ' The transaction code is fetched again for each line; the
                                        ' Select below decides from it whether the quantity adds
                                        ' to or takes from stock.
                                        tmptrancode = db.getTransactioncode(6)

                                        ' With an opening quantity of 50 and a line quantity of 8,
                                        ' "DMG" gives a closing stock of 42 and "PUR" gives 58; a
                                        ' code in neither list leaves the closing stock from the
                                        ' previous line, or 0 on the first.
                                        Select Case tmptrancode
                                            Case "INI", "PUR", "SALE-RET", "STK-IN", "REP", "CANCELED"
                                                tmpclosinstck = tmpopnnqutty + tmpquntty
                                            Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG"
                                                tmpclosinstck = tmpopnnqutty - tmpquntty
                                        End Select

                                        ' The transaction row keeps opening, quantity and closing
                                        ' figures, and undostock uses its opening figure to
                                        ' restore StockMain.
                                        ret = db.insrtstocktransact(tmpstktrnid, DataGridView.Rows(i).Cells(11).Value, DataGridView.Rows(i).Cells(4).Value, DataGridView.Rows(i).Cells(5).Value, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, dtdmgentrydate.Text, tmpopnnqutty, tmpquntty, tmpclosinstck, tmptrancode)

                                        If ret = -1 Then
                                            'delete records from detail table
                                            db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                                            db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                                            MsgBox("Error ")
                                            GoTo errend
                                        End If
                                        ' This result stays in ret: for the last grid line it
                                        ' decides the outcome at errend, while for earlier lines
                                        ' the next detail insert overwrites it.
                                        ret = db.Updatestockmain_whenCorrect(DataGridView.Rows(i).Cells(11).Value, DataGridView.Rows(i).Cells(4).Value, DataGridView.Rows(i).Cells(5).Value, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, dtdmgentrydate.Text, tmpclosinstck)
                                    Else
                                        'delete records from detail table
                                        db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                                        db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                                        MsgBox("Error ")
                                        GoTo errend
                                    End If
                                Catch ex As Exception
                                    ' Any exception in the stock steps sets ret to -1 so errend
                                    ' reports failure and calls undostock.
                                    ret = -1
                                    'delete records from detail table
                                    db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                                    db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                                    MsgBox("Error ")
                                    GoTo errend
                                End Try
                            Next
errend:
                            ' ret is 0 only when the loop ran through every line, so anything else
                            ' rolls stock back to the mark taken before saving.
                            If ret = 0 Then
                                'inserted successfully
                                MsgBox("Damaged Items Inserted Successfully", vbInformation)
                            Else
                                'error
                                undostock(firststkid)
                                MsgBox("Error while inserting Damage Entry. Try Again", vbInformation)
                            End If
                        Else
                            db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                            db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                            MsgBox("Error ")
                        End If
                    Catch ex As Exception
                        ' An exception outside the per-line handler also deletes the header and
                        ' details and rolls stock back.
                        ret = -1
                        'delete records from detail table
                        db.SelectData("delete from DamageTableDetail where DamageID =" & tmpdamgid)
                        db.SelectData("delete from DamageTableMain where DamageID =" & tmpdamgid)
                        undostock(firststkid)
                        MsgBox("Error ")
                    End Try
                    ' The bill counter moves on only after a full success, so the next entry gets
                    ' the next damage number.
                    If ret = 0 Then
                        'update billnumber
                        Dim tmp As Integer
                        tmp = db.getBillnumber(3)
                        tmp = tmp + 1
                        db.updtbillnumber(tmp, dtdmgentrydate.Text, 3)
                        MsgBox("DMG Entry Saved Successfully")
                    Else
                        'error message
                        MsgBox("Error in saving DMG Entry")
                    End If
                Else

                End If
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)
            End If
            ' The form is cleared and reloaded after any save attempt, successful or not, as long
            ' as chk is 1.
            btncancel_Click(Nothing, e)
        End If
    End Sub
    ''' <summary>
    ''' Takes back the stock transactions an entry wrote from firstid on, the newest first, and sets
    ''' each product's StockMain back to the opening stock of its transaction.
    ''' </summary>
    Private Sub undostock(ByVal firstid As Double)
        ' Applying the newest rows first matters when one product has several rows: with rows 121
        ' (50 to 42) and 122 (42 to 39), row 122 sets 42 first and row 121 then sets 50, its state
        ' before the entry.
        Dim dt As DataTable = cmn.load_datatable("Select * from StockTransaction where StockTransactionID >= ? order by StockTransactionID desc", New List(Of Object) From {firstid})
        For Each r As DataRow In dt.Rows
            db.Updatestockmain_whenerror(r("CompanyID"), r("GodownID"), r("GroupID"), r("ProductCompanyID"), r("ProductID"), r("ProductItemID"), r("OpeningStock"))
        Next
        ' Transactions are removed only after StockMain has been restored from their opening
        ' figures.
        db.SelectDataParams("delete from StockTransaction where StockTransactionID >= ?", firstid)
    End Sub
    ''' <summary>
    ''' Enter or Tab in the godown combo moves focus to the product combo.
    ''' </summary>
    Private Sub cmbgodownid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbgodownid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                cmbprodname.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter or Tab in the quantity box moves focus to the add button.
    ''' </summary>
    Private Sub txtquanity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtquanity.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                btnadd.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Despite its name, it handles KeyDown: Enter or Tab reloads the product's ids and stock, then
    ''' moves focus to the quantity box.
    ''' </summary>
    Private Sub cmbprodname_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbprodname.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                Dim dt As DataTable
                ' Unlike the focus-loss handler, this one does not set txtprodmainid or
                ' txtgodownid; those are still filled when the combo then loses focus.
                If cmbprodname.Text <> "" AndAlso cmbprodname.SelectedValue IsNot Nothing Then
                    Dim prdsql As String
                    prdsql = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
                    prdsql = prdsql & " ProductID, ProductItemID, YNActive, BenchMark"
                    prdsql = prdsql & " From ProductMaster"
                    prdsql = prdsql & " WHERE MainProductID=" & cmbprodname.SelectedValue
                    prdsql = prdsql & " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"
                    dt = cmn.load_datatable(prdsql)

                    txtgroupid.Text = dt.Rows(0)("GroupID").ToString
                    txtcompid.Text = dt.Rows(0)("ProductCompanyID").ToString
                    txtproductid.Text = dt.Rows(0)("ProductID").ToString
                    txtproditmid.Text = dt.Rows(0)("ProductItemID").ToString
                    Dim tmp As String
                    Dim tmp1 As Integer
                    tmp = "Select count(StockID) from StockMain where CompanyID =" & Me.txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                    tmp = tmp & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                    If db.SelectData(tmp) > 0 Then
                        tmp = "Select StockValue from StockMain where CompanyID =" & Me.txtofficeid.Text & " and GodownID=" & cmbgodownid.SelectedValue & " and GroupID=" & txtgroupid.Text
                        tmp = tmp & " and ProductCompanyID=" & txtcompid.Text & " and ProductID=" & txtproductid.Text & " and ProductItemID=" & txtproditmid.Text
                        tmp1 = db.SelectData(tmp)
                        txtcurrstock.Text = tmp1
                        txtcurrstock.BackColor = Color.White
                    Else
                        MsgBox("Initial Stock Not Inserted. Cannot Add this product for Sale")
                        txtcurrstock.Text = ""
                        txtcurrstock.BackColor = Color.Red
                    End If
                End If
                ' Focus moves to quantity on Enter or Tab even when no product was matched.
                txtquanity.Focus()
        End Select
    End Sub
End Class
