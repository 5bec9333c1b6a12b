Imports System.Windows.Forms
Public Class UpdtReportgroup

    Dim cmn As clsComn = New clsComn
    Dim db As clsDB = New clsDB
    Dim chk As Integer
    Dim cmb As ComboBox = New ComboBox
    Dim Moduleid As Integer = 0
    ''' <summary>
    ''' Adding CS_NOCLOSE to the window class style disables the title-bar close button, so the form
    ''' is left through btnclose, which also hands the ids back to MainFrm and shows it again.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams
            cp = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Private _passedText As String
    Private _PassedCompText As String

    ''' <summary>
    ''' The setter copies the value into txtUsrId, and every permission check parses that box with
    ''' CInt, so it must hold a number before the form loads.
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
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get

        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private Sub UpdtReportgroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chk = 1
        Me.Text = db.getheader
        Moduleid = 18
        ' A result of -1 counts as granted here and in every other check; holding any one of the
        ' four permission kinds is enough to open the form.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 1) = -1 _
            Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 2) = -1 _
            Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 3) = -1 _
            Or db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then
            loaddata()
            rdbtngeneral.Checked = False
            rdbtnspecific.Checked = False
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            ' When permission is denied, the form closes at once and MainFrm is shown again.
            btnclose_Click(Nothing, e)
            Exit Sub
        End If

    End Sub

    Private Sub loaddata()
        Dim dt As DataTable
        Dim slno As String
        Dim rowdata() As String

        ' Listing needs kind 4 on its own, so a user let in by kinds 1 to 3 alone sees only the
        ' message and an empty grid.
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 4) = -1 Then 'list
            dt = cmn.load_datatable("Select ReportID, ReportName, ReportType from ReportNames order by ReportName")
            If dt.Rows.Count > 0 Then
                ' The grid is cleared only when the query returns rows; with zero rows, whatever
                ' the grid already held stays.
                DataGridView.Rows.Clear()
                ' slno is a String, so each pass converts it to a number, adds 1 and stores the
                ' result back, giving the serial numbers 1, 2, 3 in column 0.
                slno = 0
                For lj As Integer = 0 To dt.Rows.Count - 1
                    slno = slno + 1
                    ' ReDim (4) makes five slots; slot 4 stays Nothing and fills the fifth column,
                    ' which CellClick watches, while slot 3 keeps the ReportID that btnadd uses.
                    ReDim rowdata(4)
                    rowdata(0) = slno
                    rowdata(1) = dt.Rows(lj)("ReportName").ToString
                    rowdata(2) = dt.Rows(lj)("ReportType").ToString
                    rowdata(3) = dt.Rows(lj)("ReportID").ToString
                    DataGridView.Rows.Add(rowdata)
                Next
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The user and office ids go back to MainFrm so that the main form keeps the same user.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText() = txtUsrId.Text
        MainFrm.PassedcompText() = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        chk = 2
        rdbtngeneral.Checked = False
        rdbtnspecific.Checked = False
        loaddata()
    End Sub

    Private Sub DataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        ' Only a click in column 4 acts; the type text in column 2 checks the matching radio
        ' button, and any other text leaves both buttons as they were.
        If DataGridView.CurrentRow IsNot Nothing AndAlso DataGridView.CurrentRow.Cells(4).Selected Then 'clicked;
            If DataGridView.CurrentRow.Cells(2).Value = "Reports General" Then
                rdbtngeneral.Checked = True
            ElseIf DataGridView.CurrentRow.Cells(2).Value = "Reports Specific" Then
                rdbtnspecific.Checked = True
            End If
        End If
    End Sub
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Dim reportType As String
        'select option
        If db.GetPermission(CInt(txtUsrId.Text), Moduleid, 2) = -1 Then 'add
            reportType = ""
            If rdbtngeneral.Checked = True Then
                reportType = "Reports General"
            ElseIf rdbtnspecific.Checked = True Then
                reportType = "Reports Specific"
            End If

            If reportType <> "" AndAlso DataGridView.CurrentRow IsNot Nothing Then
                db.SelectData("Update ReportNames set ReportType='" & reportType & "' where ReportID=" & CStr(DataGridView.CurrentRow.Cells(3).Value))
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
        ' This runs unless the form was closed above. It clears both radio buttons and reloads the grid.
        btncancel_Click(Nothing, e) 'refresh
    End Sub
End Class
