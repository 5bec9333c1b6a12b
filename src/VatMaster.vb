''' <summary>
''' Maintains the IGST rate table, holding a percentage and an active flag for each ID. Load opens
''' the form when the user has any of permission codes 1 to 4 on module 6, then lists the rates.
''' Double-clicking a row loads it for editing and switches chk from 1 to 2. Add runs Verify and
''' checks the permission code equal to chk. It then inserts or updates, resets to add mode and
''' reloads the grid.
''' </summary>
Public Class VatMaster
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim Moduleid As Integer = 0

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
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
        Set(ByVal value As String)
            _passedText = value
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

    Private Sub VatMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' chk is the form's mode and is also passed as the permission code when saving: 1 adds a
        ' new rate, 2 updates the rate loaded from the grid.
        chk = 1
        Moduleid = 6 'IGST Master
        Me.Text = db.getheader
        ' The form opens when any of codes 1 to 4 is granted. Or (not OrElse) makes all four
        ' GetPermission calls even after one matches.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loaddata()
            chkactive.Checked = True
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Private Function Verify()
        Dim sql As String = "Select count(*) from IGSTMASTER where IGSTTaxPerc=?"
        ' In edit mode the row's own ID is excluded, so saving an unchanged percentage is not a
        ' duplicate. Editing ID 3 at 18 counts only other rows at 18.
        Dim vals As New List(Of Object) From {Val(txtigstperc.Text)}
        If chk = 2 Then
            sql = sql & " and IGSTTaxID<>?"
            vals.Add(Val(txtigstid.Text))
        End If
        Verify = 0
        ' The numeric check comes first, so the count query runs only for a numeric percentage.
        ' Verify returns 0 to pass, or -1 after showing a box.
        If Not IsNumeric(txtigstperc.Text) Then
            MsgBox("Please give a proper IGST %", MsgBoxStyle.Information, "Trader")
            Verify = -1
        ElseIf db.SelectDataParams(sql, vals.ToArray) > 0 Then
            MsgBox("IGST % Already Exists", MsgBoxStyle.Information, "Trader")
            Verify = -1
        End If
    End Function

    Sub loaddata()
        Dim dt As DataTable
        Dim r As Integer
        DataGridView.Rows.Clear()
        ' Without code 4 the grid stays empty, even when adding or updating is allowed.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            dt = cmn.load_datatable("Select IGSTTaxID, IGSTTaxPerc, Active from IGSTMASTER order by IGSTTaxID")
            For r = 0 To dt.Rows.Count - 1
                ' Active holds -1 or 0, and CBool of its text turns any nonzero value into Yes.
                ' Column 3 keeps the ID that the double-click handler reads back.
                DataGridView.Rows.Add(r + 1, dt.Rows(r).Item("IGSTTaxPerc").ToString, IIf(CBool(dt.Rows(r).Item("Active").ToString), "Yes", "No"), dt.Rows(r).Item("IGSTTaxID").ToString)
            Next
        End If
    End Sub

    Private Sub DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellDoubleClick
        ' RowIndex is -1 for a header double-click, which is ignored.
        If e.RowIndex >= 0 Then
            If MsgBox("Do You want to Edit selected Record ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Trader") = MsgBoxResult.Yes Then
                chk = 2
                txtigstperc.Text = DataGridView.Rows(e.RowIndex).Cells(1).Value.ToString
                chkactive.Checked = (DataGridView.Rows(e.RowIndex).Cells(2).Value.ToString = "Yes")
                txtigstid.Text = DataGridView.Rows(e.RowIndex).Cells(3).Value.ToString
                btnadd.Text = "Update"
            End If
            txtigstperc.Focus()
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        cmn.Blank(GroupBox1)
        chkactive.Checked = True
        btnadd.Text = "Add"
        ' Back in add mode, so the next save inserts.
        chk = 1
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If Verify() = 0 Then
            If db.GetPermission(Me.txtUsrId.Text, Moduleid, chk) = -1 Then
                If chk = 1 Then
                    Dim MaxID As Integer = 0
                    ' The new ID is the largest existing ID plus one, or 1 on an empty table. With
                    ' IDs 1, 2 and 5, the next is 6.
                    If db.SelectData("Select count(*) from IGSTMASTER") = 0 Then
                        MaxID = 1
                    Else
                        MaxID = db.SelectData("Select max(IGSTTaxID) as mid from IGSTMASTER") + 1
                    End If
                    ' Checked saves -1 and unchecked saves 0. The success box appears only when
                    ' insrtigst returns 0.
                    If db.insrtigst(MaxID, Val(txtigstperc.Text), IIf(chkactive.Checked = True, -1, 0)) = 0 Then MsgBox("IGST Saved Successfully", MsgBoxStyle.Information, "Trader")
                Else
                    If db.updtigst(txtigstid.Text, Val(txtigstperc.Text), IIf(chkactive.Checked = True, -1, 0)) = 0 Then MsgBox("IGST Updated Successfully", MsgBoxStyle.Information, "Trader")
                End If
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                ' Without the permission, the entries stay in the form and nothing is reloaded.
                Exit Sub
            End If
            ' After either branch, whatever the save returned, the form returns to add mode and
            ' the grid is read again.
            Call btncancel_Click(Nothing, e)
            loaddata()
        End If
    End Sub
End Class
