''' <summary>
''' Keeps one cash-in-hand opening balance per office in CashMaster. Load checks access to module
''' 21. loaddata then reads the office's row and sets chk to 1 when there is no row (insert) or 2
''' when a row exists (update). Submit uses chk both as the permission code it checks and to choose
''' between db.instcshmas and db.updtcshmas, and then reloads.
''' </summary>
Public Class CashMain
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

    Private Sub CashMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Moduleid = 21 'Cash Master
        Me.Text = db.getheader
        ' The heading shows the company name looked up for txtofficeid.
        Me.Label20.Text = "M/S. " & db.SelectDataParams("Select CompanyName from CompanyMaster where Companyid=?", Val(txtofficeid.Text))
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(Me.txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loaddata()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Sub loaddata()
        Dim dt As DataTable = cmn.load_datatable("Select CashID, CashInHand from CashMaster where CompanyID=?", New List(Of Object) From {Val(txtofficeid.Text)})
        ' chk starts at 1 and the boxes are emptied, so an office with no row shows blanks and its
        ' next save inserts.
        chk = 1
        txtcashid.Text = ""
        txtcashinhand.Text = ""
        If dt.Rows.Count > 0 Then
            chk = 2
            ' If the office has several rows, only the first is used.
            txtcashid.Text = dt.Rows(0).Item("CashID").ToString
            ' For example, a stored 1500 shows as 1500.00.
            txtcashinhand.Text = Format(Val(dt.Rows(0).Item("CashInHand").ToString), "0.00")
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        ' Cancel reads the stored row again, dropping unsaved edits to the balance.
        loaddata()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        Dim res As Integer
        If Not IsNumeric(txtcashinhand.Text) Then
            MsgBox("Please give the Cash Opening Balance", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If
        If db.GetPermission(Me.txtUsrId.Text, Moduleid, chk) = -1 Then
            If chk = 1 Then
                Dim MaxID As Integer = 0
                ' A new id is 1 when the table is empty, otherwise the current maximum plus 1 (a
                ' maximum of 7 gives 8).
                If db.SelectData("Select count(*) from CashMaster") = 0 Then
                    MaxID = 1
                Else
                    MaxID = db.SelectData("Select max(CashID) as mid from CashMaster") + 1
                End If
                ' The same date text fills two of the arguments.
                res = db.instcshmas(MaxID, txtofficeid.Text, Val(txtcashinhand.Text), dttodaysdate.Text, txtUsrId.Text, dttodaysdate.Text)
            Else
                res = db.updtcshmas(txtcashid.Text, txtofficeid.Text, Val(txtcashinhand.Text))
            End If
            ' The saved message appears only when the result is 0. loaddata runs either way, so
            ' after a first insert chk becomes 2 and later saves update that row.
            If res = 0 Then MsgBox("Cash Opening Balance Saved", MsgBoxStyle.Information, "Trader")
            loaddata()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
        End If
    End Sub
End Class
