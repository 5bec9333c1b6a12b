''' <summary>
''' Lists every godown with its address and phone for users holding permission kind 4 on the module
''' found from the report name. Load checks the permission and clears the grid. Show checks it again
''' and lists all godowns by name, with no office or user filter.
''' </summary>
Public Class GodownList
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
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
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property

    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub GodownList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Godown List"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' Only permission kind 4 opens this list; without it the form closes back to MainFrm.
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' The form closes first, then the user and office ids are passed back and MainFrm is
        ' shown.
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim dt As DataTable
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' The grid is cleared before querying, so pressing Show again replaces the rows
            ' instead of adding duplicates.
            DataGridView.Rows.Clear()
            dt = cmn.load_datatable("Select GodownID, GodownName, GodownAddress, GodownPhoneNo from GodownMaster order by GodownName")
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Cells are: serial from 1, name, address and phone. GodownID is selected but
                    ' not shown.
                    DataGridView.Rows.Add(New String() {i + 1, dt.Rows(i)("GodownName").ToString, dt.Rows(i)("GodownAddress").ToString, dt.Rows(i)("GodownPhoneNo").ToString})
                Next
            Else
                MsgBox("No Godown Found", MsgBoxStyle.Information, "Trader")
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' A permission failure at Show also closes the form and returns to MainFrm.
            btnclose_Click(Nothing, e)
        End If
    End Sub
End Class
