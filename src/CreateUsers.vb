''' <summary>
''' Windows form for listing, adding and editing login records. Load checks the caller's rights on
''' module 1, then fills the grid and the company combo. Double-clicking a grid row copies it into
''' the edit fields, and the Add/Update button runs Verify before inserting or updating. The field
''' chk carries the mode between these handlers, 1 for adding and 2 for editing, and editid holds
''' the Loginid being edited. Every permission check reads the caller's id from txtUsrId, so
''' PassedText must be set before the form loads.
''' </summary>
Public Class CreateUsers
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim editid As Integer

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Or-ing &H200 (the Win32 CS_NOCLOSE class style) disables the title-bar close button,
            ' so the form is left through btnclose, which reopens MainFrm.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' The setter copies the value into txtUsrId, which is the user id that every
            ' GetPermission call in this form reads.
            txtUsrId.Text = _passedText
        End Set
    End Property
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub CreateUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start in add mode; only filldata switches chk to 2.
        chk = 1
        Moduleid = 1 'For Create User Module
        Me.Text = db.getheader

        'Security Code Start
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Reached when the user holds any of rights 1 to 4. loaddata checks right 4 again by
            ' itself, so a user with only add or edit rights sees its permission message and an
            ' empty grid but can still use the form.
            Call loaddata()
            Call loadcombo()
            If chk = 1 Then
                btnadd.Text = "Add"
            ElseIf chk = 2 Then
                btnadd.Text = "Update"
            End If
            chkactive.Checked = True
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' Without any right the form closes itself and hands control back to MainFrm, and Exit
            ' Sub skips the rest of Load.
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        'Security Code End
    End Sub
    Private Sub loadcombo()
        Dim sql As String
        Dim dt As DataTable

        ' With ValueMember set to CompanyID, SelectedValue yields the id that btnadd_Click passes
        ' to insrtUsr and updtUsr.
        sql = "Select CompanyID, CompanyName FROM CompanyMaster order by CompanyID"
        dt = cmn.load_datatable(sql)

        With cmbcompid
            .DataSource = dt
            .DisplayMember = "CompanyName"
            .ValueMember = "CompanyID"
        End With
    End Sub

    ''' <summary>
    ''' Returns 0 when all checks pass and -1 otherwise. The checks do not stop at the first
    ''' failure, so one click can show several message boxes. The function has no declared type, so
    ''' it returns Object, which btnadd_Click compares with 0.
    ''' </summary>
    Private Function Verify()
        Dim i As Integer
        Verify = 0

        If cmbcompid.Text = "" Then
            MsgBox("Company Cannot be blank")
            Verify = -1
        ElseIf db.SelectData("Select count(*) from CompanyMaster where CompanyName='" & Replace(cmbcompid.Text, "'", "''") & "'") = 0 Then
            MsgBox("Company has to be from list")
            Verify = -1
        End If


        If txtloginname.Text = "" Then
            MsgBox("Please give a User Name to create new user", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If

        ' A password of "0" is rejected the same way as an empty one.
        If txtpasswrd.Text = "" Or txtpasswrd.Text = "0" Then
            MsgBox("Please give proper Password for the user", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If

        If chk = 1 Then                         'for creating a new user
            If db.SelectData("Select count(*) from LoginTbl where LoginName ='" & Replace(txtloginname.Text, "'", "''") & "'") > 0 Then
                MsgBox("Login Name Already Exists", MsgBoxStyle.Information, "Trader")
                Verify = -1
            End If

            'Limiting Number of users

            i = db.SelectData("Select Numbers from UserNumber where ForWhom =1")
            ' Adding is allowed only while the login count is below the limit. For example, with a
            ' limit of 5 and 5 existing logins the Else branch rejects the sixth.
            If db.SelectData("Select count(Loginid) from LoginTbl") < i Then
            Else
                MsgBox("Your Permissible Number of Users is Exhausted. Contact Product Manager", MsgBoxStyle.Information, "Trader")
                Verify = -1
            End If
        ElseIf db.SelectDataParams("Select count(*) from LoginTbl where LoginName = ? and Loginid <> ?", txtloginname.Text, editid) > 0 Then
            MsgBox("Login Name Already Exists", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If
    End Function


    Sub loaddata()
        Dim sql As String
        Dim dt As DataTable
        Dim r As Integer
        Dim row1() As String
        Dim s As Integer
        ' Listing needs right 4, whoever calls this.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            sql = "Select Loginid, LoginName, EmpName, LoginPassword, YNActive, CompanyID from Logintbl order by loginid, LoginName"
            dt = cmn.load_datatable(sql)
            DataGridView.Rows.Clear()
            s = 0
            For r = 0 To dt.Rows.Count - 1
                ' A fresh 11-slot array (indexes 0 to 10) is made for each row; only slots 0 to 8
                ' are filled.
                ReDim row1(10)
                s = s + 1
                ' Slot 0 is a 1-based running number, not the Loginid.
                row1(0) = s
                row1(1) = dt.Rows(r).Item("LoginName").ToString
                row1(2) = dt.Rows(r).Item("LoginPassword").ToString
                row1(3) = dt.Rows(r).Item("EmpName").ToString

                ' A YNActive value of -1 means active, the same value btnadd_Click stores for a
                ' checked box.
                If CInt(dt.Rows(r).Item("YNActive").ToString) = -1 Then
                    row1(4) = "Active"
                Else
                    row1(4) = "Inactive"
                End If

                ' Cells 5, 6 and 8 carry the raw Loginid, active flag and company id that filldata
                ' reads back.
                row1(5) = dt.Rows(r).Item("Loginid").ToString
                row1(6) = dt.Rows(r).Item("YNActive").ToString
                ' Loginid 1 always shows company 1, whatever its CompanyID column holds.
                If Val(dt.Rows(r).Item("Loginid").ToString) <> 1 Then
                    row1(7) = db.getcompname(dt.Rows(r).Item("CompanyID").ToString)
                    row1(8) = dt.Rows(r).Item("CompanyID").ToString
                Else
                    row1(7) = db.getcompname(1)
                    row1(8) = 1
                End If
                DataGridView.Rows.Add(row1)
            Next
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If

    End Sub

    Private Sub DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellDoubleClick

        ' Header cells report row index -1 and are ignored.
        If e.RowIndex >= 0 Then
            filldata()
        End If

    End Sub


    Sub filldata()
        If MsgBox("Do You want to Edit selected Record ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
            ' Edit mode is set before the admin check; the admin branch calls clear, which puts
            ' chk back to 1.
            chk = 2
            'Security code start here
            'Below if statement is to check admin user as this cannot be modified
            If CInt(DataGridView.CurrentRow.Cells(5).Value.ToString) <> 1 Then
                editid = DataGridView.CurrentRow.Cells(5).Value
                txtloginname.Text = DataGridView.CurrentRow.Cells(1).Value.ToString
                txtpasswrd.Text = DataGridView.CurrentRow.Cells(2).Value.ToString
                txtemplname.Text = DataGridView.CurrentRow.Cells(3).Value.ToString
                If CInt(DataGridView.CurrentRow.Cells(6).Value.ToString) = -1 Then
                    chkactive.Checked = True
                Else
                    chkactive.Checked = False
                End If
                ' The combo gets Text first and SelectedValue second, so it ends on the row's
                ' CompanyID.
                cmbcompid.Text = DataGridView.CurrentRow.Cells(7).Value
                cmbcompid.SelectedValue = CInt(DataGridView.CurrentRow.Cells(8).Value)
                btnadd.Text = "Update"
            Else
                MsgBox("Admin User Cannot be Modified", MsgBoxStyle.Information, "Trader")
                Call clear()
            End If

            'Security code end here
        End If
        ' Focus moves even when the user answers No, and chk keeps its earlier value in that case.
        txtloginname.Focus()

    End Sub

    Private Sub clear()
        ' Blank empties the group's inputs; the lines after it restore the add-mode defaults.
        cmn.Blank(GroupBox1)
        chkactive.Checked = True
        btnadd.Text = "Add"
        chk = 1
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' After closing, the user and office ids are passed back so MainFrm keeps the same
        ' session.
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text                              'Parent form name
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Call clear()
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click

        ' Any -1 from Verify aborts the save and leaves the fields as typed.
        If Verify() = 0 Then
            If chk = 1 Then

                'Security Coding start here

                If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Then

                    'To get max of user ID
                    Dim MaxID As Integer = 0
                    ' A new id is one past the highest: with Loginids 1, 2 and 5 the new user gets
                    ' 6, and with an empty table it gets 1.
                    If db.SelectData("Select count(*) from LoginTbl") = 0 Then
                        MaxID = 1
                    Else
                        MaxID = db.SelectData("Select max(Loginid) as mid from LoginTbl")
                        MaxID = MaxID + 1
                    End If

                    'To insert data into login table

                    db.insrtUsr(MaxID, txtloginname.Text, txtpasswrd.Text, txtemplname.Text, IIf(chkactive.Checked = True, -1, 0), cmbcompid.SelectedValue)

                    Dim dt1 As DataTable
                    dt1 = cmn.load_datatable("Select ModuleID from ModuleMaster")

                    ' One control row is added for each ModuleMaster row. The module number passed
                    ' is the row position r + 1, not the ModuleID value.
                    For r = 0 To dt1.Rows.Count - 1

                        Dim usrctrlid As Integer

                        ' The next id is queried again on each pass, so it advances only as rows
                        ' reach UserCntrlMaster. For example, from a maximum of 40 and three
                        ' modules the ids are 41, 42 and 43.
                        If db.SelectData("Select count(UserControlID) from UserCntrlMaster") = 0 Then

                            usrctrlid = 1
                        Else
                            usrctrlid = db.SelectData("Select max(UserControlID) as maxid from UserCntrlMaster")
                            usrctrlid = usrctrlid + 1
                        End If

                        ' The four trailing zeros are passed to UsrCrtlEntr for each module of the
                        ' new user.
                        db.UsrCrtlEntr(usrctrlid, MaxID, r + 1, 0, 0, 0, 0)
                    Next

                    MsgBox("Login Saved Successfully", MsgBoxStyle.Information, "Trader")

                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    Exit Sub
                End If

                'Security Coding end here


            ElseIf chk = 2 Then
                'Security Coding starts

                'To check appropriate user rights prior to modification

                If db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Then

                    'FOR UPDATION LOGIC 'start here

                    db.updtUsr(editid, txtloginname.Text, txtpasswrd.Text, txtemplname.Text, IIf(chkactive.Checked = True, -1, 0), cmbcompid.SelectedValue)
                    MsgBox("Login Updated Successfully", MsgBoxStyle.Information, "Trader")
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    Exit Sub
                End If

            End If


            ' On success the form goes back to add mode and the grid reloads. Permission failures
            ' exit earlier, so the entered values stay in place.
            Call btncancel_Click(Nothing, e)
            loaddata()
        End If


    End Sub

    
End Class
