''' <summary>
''' Edits the parameters kept in ParameterMaster: the default company, whether discounts are
''' percentages or absolute amounts, and a numeric printer setup value. Load fills the company list
''' before loaddata selects the stored company in it, so that order is required. Cancel reloads the
''' stored values. Submit writes them back after a level 2 permission check.
''' </summary>
Public Class ParamterMaster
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

    Private Sub ParamterMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Moduleid = 10 'Parameter Master
        Me.Text = db.getheader
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            With cmbcompid
                .DisplayMember = "CompanyName"
                .ValueMember = "CompanyID"
                .DataSource = cmn.load_datatable("Select CompanyID, CompanyName FROM CompanyMaster order by CompanyID")
            End With
            Call loaddata()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Sub loaddata()
        ' Only the first row is read; an empty table leaves the controls as they are.
        Dim dt As DataTable = cmn.load_datatable("Select CompanyID, DiscountType, PrinterSetup from ParameterMaster")
        If dt.Rows.Count > 0 Then
            cmbcompid.SelectedValue = CInt(dt.Rows(0).Item("CompanyID"))
            ' DiscountType 1 means percentage and any other value means absolute, which matches
            ' the 1 or 2 written by btnsubmit_Click.
            rdbtnperc.Checked = (Val(dt.Rows(0).Item("DiscountType").ToString) = 1)
            rdbtnabs.Checked = Not rdbtnperc.Checked
            txtprintersetup.Text = dt.Rows(0).Item("PrinterSetup").ToString
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        loaddata()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' IsNumeric guards the CInt below. A fractional value such as 2.5 passes the check, and
        ' CInt rounds it to the even 2.
        If cmbcompid.SelectedIndex < 0 Or Not IsNumeric(txtprintersetup.Text) Then
            MsgBox("Please give Company and Printer Setup", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Then
            Dim conn As New OleDb.OleDbConnection(db.GetConnection)
            Try
                conn.Open()
                ' With no WHERE clause, every row of ParameterMaster receives the new values.
                ' OleDb parameters are positional, so the three AddWithValue calls must stay in
                ' the order of the ? marks.
                Dim cmd As New OleDb.OleDbCommand("Update ParameterMaster set CompanyID = ?, DiscountType = ?, PrinterSetup = ?", conn)
                cmd.Parameters.AddWithValue("?", cmbcompid.SelectedValue)
                cmd.Parameters.AddWithValue("?", IIf(rdbtnperc.Checked, 1, 2))
                cmd.Parameters.AddWithValue("?", CInt(txtprintersetup.Text))
                cmd.ExecuteNonQuery()
                conn.Close()
                MsgBox("Parameters Saved Successfully", MsgBoxStyle.Information, "Trader")
            Catch ex As Exception
                ' Any failure while opening or updating is shown as a message and is not rethrown.
                MessageBox.Show("Exception : " & ex.Message, "Trader")
            End Try
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
