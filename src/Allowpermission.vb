''' <summary>
''' Lets a user who holds any right on module 2 edit the per-module Add, Edit, Delete and View flags
''' of other logins. Load checks the rights and binds the login combo. Choosing a login fills the
''' grid from UserCntrlMaster joined to ModuleMaster. Submit writes every grid row back through
''' db.UsrCrtlUpdt and then reloads. The user and office ids arrive through PassedText and
''' PassedcompText and go back to MainFrm on close.
''' </summary>
Public Class Allowpermission
    Dim cmn As New clsComn
    Dim db As New clsDB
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

    Private Sub Allowpermission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Moduleid = 2 'Allow Permission
        Me.Text = db.getheader
        ' Any one of permission codes 1 to 4 returning -1 is enough to open the form; otherwise it
        ' shows a message, closes and returns to MainFrm.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loadcombo()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Private Sub loadcombo()
        'Admin User Cannot be Modified
        With cmbloginid
            .DisplayMember = "LoginName"
            .ValueMember = "Loginid"
            .DataSource = cmn.load_datatable("Select Loginid, LoginName from LoginTbl where Loginid <> 1 order by LoginName")
            ' Binding can raise SelectedIndexChanged and load the first login's rows; resetting
            ' the index to -1 raises it again, and loaddata then only clears the grid, so no login
            ' starts selected.
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub cmbloginid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbloginid.SelectedIndexChanged
        loaddata()
    End Sub

    Sub loaddata()
        Dim dt As DataTable
        Dim r As Integer
        DataGridView.Rows.Clear()
        If cmbloginid.SelectedIndex >= 0 Then
            dt = cmn.load_datatable("Select UserCntrlMaster.ModuleID, ModuleName, Allow_Add, Allow_Edit, Allow_Delete, Allow_View from UserCntrlMaster inner join ModuleMaster on UserCntrlMaster.ModuleID = ModuleMaster.ModuleID where UserID=? order by UserCntrlMaster.ModuleID", New List(Of Object) From {cmbloginid.SelectedValue})
            For r = 0 To dt.Rows.Count - 1
                With dt.Rows(r)
                    ' The cells hold a serial number, the module name, the four flags turned into
                    ' Booleans through their string form, and ModuleID in cell 6, which submit
                    ' reads back.
                    DataGridView.Rows.Add(r + 1, .Item("ModuleName").ToString, CBool(.Item("Allow_Add").ToString), CBool(.Item("Allow_Edit").ToString), CBool(.Item("Allow_Delete").ToString), CBool(.Item("Allow_View").ToString), .Item("ModuleID").ToString)
                End With
            Next
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        ' Clearing the selection runs loaddata, which empties the grid and discards any unsaved
        ' ticks.
        cmbloginid.SelectedIndex = -1
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If cmbloginid.SelectedIndex < 0 Then
            MsgBox("Please select a Login Name", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        ' Saving needs permission code 2 on this module, a narrower test than the one done at
        ' load.
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Then
            ' EndEdit commits a check box that is still being edited, so the loop reads its new
            ' value.
            DataGridView.EndEdit()
            For Each row As DataGridViewRow In DataGridView.Rows
                ' A ticked box is sent as -1 and an unticked one as 0; the cells go in the order
                ' Add, Edit, View, Delete (cells 2, 3, 5, 4), which differs from the column order.
                db.UsrCrtlUpdt(cmbloginid.SelectedValue, row.Cells(6).Value, IIf(row.Cells(2).Value, -1, 0), IIf(row.Cells(3).Value, -1, 0), IIf(row.Cells(5).Value, -1, 0), IIf(row.Cells(4).Value, -1, 0))
            Next
            MsgBox("Permission Updated Successfully", MsgBoxStyle.Information, "Trader")
            loaddata()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
