''' <summary>
''' Lets a user add or change the credit amount and credit days for a seller party. Load opens the
''' form if any of permission kinds 1 to 4 is granted for module 9, then fills the party combo and
''' the grid of existing limits. Both queries take their filter from partycond, so a user other than
''' id 1 sees only parties of the office in txtofficeid. Picking a party loads its credit row and
''' sets chk to 2 (update), or leaves chk at 1 (add) when the party has none. Submit checks the
''' permission that matches chk, writes the row, resets the form and reloads the grid.
''' </summary>
Public Class CreditLimitUpdate
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' Mode of the entry panel. 1 means the chosen party has no credit row and submit inserts one;
    ''' 2 means a row was found and submit updates it. The same value is passed to GetPermission as
    ''' the permission kind to check.
    ''' </summary>
    Dim chk As Integer
    Dim Moduleid As Integer = 0

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Starts from the base creation parameters and ORs in one more class style bit, so the
            ' existing styles are kept. The change takes effect when the window handle is created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The caller must set this before the form loads, because Load, every permission check and
    ''' partycond all read txtUsrId.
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
    ''' <summary>
    ''' The office id is stored in txtofficeid, which filters parties for non-admin users and is
    ''' handed back to MainFrm on close.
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

    Private Sub CreditLimitUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 1
        Moduleid = 9 'Credit Limit
        Me.Text = db.getheader
        ' Any one of the four permission kinds opens the form, but the grid itself also needs kind
        ' 4, which loaddata checks.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loadcombo()
            Call loaddata()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns the WHERE clause and adds its parameter to vals in the same call, so the clause and
    ''' the parameter list stay in step. The caller must pass that same list to load_datatable. For
    ''' example, with office text 3 the value 3 is added and a Companyid clause is returned. CInt
    ''' throws if txtUsrId is empty or not numeric.
    ''' </summary>
    Private Function partycond(ByVal vals As List(Of Object)) As String
        If CInt(txtUsrId.Text) = 1 Then   'For admin user all records will be shown
            Return ""
        End If
        ' Val turns non-numeric office text into 0 instead of throwing.
        vals.Add(Val(txtofficeid.Text))
        Return " where SellerPartyMaster.Companyid = ?"
    End Function

    Private Sub loadcombo()
        Dim vals As New List(Of Object)
        With cmbpartyid
            .DisplayMember = "PartyName"
            .ValueMember = "SellerPartyID"
            .DataSource = cmn.load_datatable("Select SellerPartyID, PartyName from SellerPartyMaster" & partycond(vals) & " order by PartyName", vals)
            ' Binding the data source can select the first party. Setting -1 afterwards leaves no
            ' party chosen, so the form opens blank in add mode.
            .SelectedIndex = -1
        End With
    End Sub

    Sub loaddata()
        Dim dt As DataTable
        Dim r As Integer
        Dim vals As New List(Of Object)
        DataGridView.Rows.Clear()
        ' Without permission kind 4 the grid is simply left empty.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            dt = cmn.load_datatable("Select PartyName, CreditAmount, CreditDays from SellerCreditLimit inner join SellerPartyMaster on SellerCreditLimit.SellerPartyID = SellerPartyMaster.SellerPartyID" & partycond(vals) & " order by PartyName", vals)
            For r = 0 To dt.Rows.Count - 1
                ' Cells are: serial number from 1, party name, amount with two decimals (Val of
                ' 1500 gives 1500.00), and days.
                DataGridView.Rows.Add(r + 1, dt.Rows(r).Item("PartyName").ToString, Format(Val(dt.Rows(r).Item("CreditAmount").ToString), "0.00"), dt.Rows(r).Item("CreditDays").ToString)
            Next
        End If
    End Sub

    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpartyid.SelectedIndexChanged
        Dim dt As DataTable
        ' Every selection change starts in add mode and switches to update only if a credit row
        ' exists for the party.
        chk = 1
        txtcreditid.Text = ""
        txtcreditamt.Text = ""
        txtcreditdays.Text = ""
        btnsubmit.Text = "Add"
        If cmbpartyid.SelectedIndex >= 0 Then
            dt = cmn.load_datatable("Select SellerCreditID, CreditAmount, CreditDays from SellerCreditLimit where SellerPartyID=?", New List(Of Object) From {cmbpartyid.SelectedValue})
            If dt.Rows.Count > 0 Then
                chk = 2
                ' Only the first matching row is used. Its id is kept in txtcreditid for the later
                ' update.
                txtcreditid.Text = dt.Rows(0).Item("SellerCreditID").ToString
                txtcreditamt.Text = Format(Val(dt.Rows(0).Item("CreditAmount").ToString), "0.00")
                txtcreditdays.Text = dt.Rows(0).Item("CreditDays").ToString
                btnsubmit.Text = "Update"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the input can be saved and -1 after showing a message. Amount and days only
    ''' need to pass IsNumeric, and an empty field fails it; submit then converts both with Val.
    ''' </summary>
    Private Function Verify()
        Verify = 0
        If cmbpartyid.SelectedIndex < 0 Then
            MsgBox("Party has to be taken from List", MsgBoxStyle.Information, "Trader")
            Verify = -1
        ElseIf Not IsNumeric(txtcreditamt.Text) Or Not IsNumeric(txtcreditdays.Text) Then
            MsgBox("Please give proper Credit Amount and Credit Days", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If
    End Function

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        cmbpartyid.SelectedIndex = -1
        ' The change handler is called directly so the fields, chk and button text are reset even
        ' when the index was already -1 and no event fired.
        cmbpartyid_SelectedIndexChanged(Nothing, e)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' The form closes first; the user and office ids are then read from its text boxes and
        ' passed back to MainFrm before it is shown again.
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If Verify() = 0 Then
            ' chk is used as the permission kind: 1 to add a new row, 2 to update an existing one.
            If db.GetPermission(Me.txtUsrId.Text, Moduleid, chk) = -1 Then
                If chk = 1 Then
                    Dim MaxID As Integer = 0
                    ' The new id is one more than the current maximum, or 1 when the table is
                    ' empty. For example, ids 1, 2 and 7 give 8.
                    If db.SelectData("Select count(*) from SellerCreditLimit") = 0 Then
                        MaxID = 1
                    Else
                        MaxID = db.SelectData("Select max(SellerCreditID) as mid from SellerCreditLimit") + 1
                    End If
                    db.insrtSellerCredit(MaxID, cmbpartyid.SelectedValue, Val(txtcreditamt.Text), Val(txtcreditdays.Text))
                Else
                    db.updtSellerCredit(txtcreditid.Text, cmbpartyid.SelectedValue, Val(txtcreditamt.Text), Val(txtcreditdays.Text))
                End If
                MsgBox("Credit Limit Saved Successfully", MsgBoxStyle.Information, "Trader")
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                Exit Sub
            End If
            ' Runs only after a save. The form returns to add mode with no party chosen, and the
            ' grid is reloaded to show the new figures.
            Call btncancel_Click(Nothing, e)
            loaddata()
        End If
    End Sub
End Class
