''' <summary>
''' Windows form that lists the rows of CompanyMaster in a grid and lets the user edit one of them.
''' On load, permission lookups decide whether the grid is filled or the form closes. loaddata
''' writes each row's fields into grid cells in a fixed index order, and the cell-click handler
''' reads them back by those same indexes into the text boxes. The field chk carries the mode
''' between handlers: 1 means add, set on load and on cancel, and 2 means update, set on cell click.
''' Submit runs verify, builds an UPDATE statement in update mode, reports the result and then
''' resets through the cancel handler.
''' </summary>
Public Class CompanyDetails
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' Mode flag read by verify and btnsubmit_Click: 1 is add mode, 2 is editing a row chosen in
    ''' the grid.
    ''' </summary>
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim dblclick As Integer = 0
    ''' <summary>
    ''' Set to 8 on load and passed to every permission lookup; it stays 0 until load runs.
    ''' </summary>
    Dim Moduleid As Integer = 0

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one extra class-style bit into the parameters the base form builds, leaving the
            ' existing bits as they are.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
    Dim _passedText As String
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' Also copies the value into txtUsrId, which load, submit and close read as the user
            ' key, so it must be set before the form loads.
            txtUsrId.Text = _passedText
        End Set

    End Property
    Dim _PassedCompText As String

    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            ' Mirrors the value into txtofficeid, which btnClose_Click hands back to MainFrm.
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    Private Sub CompanyDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 1
        Me.Text = db.getheader
        Moduleid = 8
        ' The form opens if any one of the four action codes (1 to 4) returns -1; otherwise it
        ' shows a message and closes back to the main form.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then 'View,Add,Update,Delete
            Call loaddata()
            btnsubmit.Text = "Add"
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnClose_Click(Nothing, e)
        End If

    End Sub

    Private Sub loaddata()
        Dim dt As DataTable
        Dim q As String
        q = "SELECT CompanyID, CompanyName, LicenseNo, CompanyAddress, CompanyPh, Email, CompVAT, CompCST, CompPAN, CompSTATE, CompSTATECODE,CompGST"
        q &= " FROM CompanyMaster order by CompanyID"
        dt = cmn.load_datatable(q)
        If dt.Rows.Count > 0 Then
            Dim no As String
            DataGridView.Rows.Clear()
            no = 0
            ' Pre-fills the licence box from the first row, ordered by CompanyID.
            txtprodlicno.Text = dt.Rows(0).Item("LicenseNo").ToString
            For i = 0 To dt.Rows.Count - 1 Step 1
                ' Only slots 0 to 12 are filled, and the rest stay Nothing. Slot 0 is a running
                ' number, slot 11 the CompanyID and slot 12 the CST value, and
                ' DataGridView_CellClick reads these same indexes, so both must change together.
                Dim a(15) As String
                ' no is a String, so the arithmetic converts it: "0" + 1 gives 1, which is stored
                ' back as "1".
                no = no + 1
                a(0) = no
                a(1) = dt.Rows(i).Item("CompanyName").ToString
                a(2) = dt.Rows(i).Item("LicenseNo").ToString
                a(3) = dt.Rows(i).Item("CompanyPh").ToString
                a(4) = dt.Rows(i).Item("CompVAT").ToString
                a(5) = dt.Rows(i).Item("CompGST").ToString
                a(6) = dt.Rows(i).Item("CompPAN").ToString
                a(7) = dt.Rows(i).Item("CompSTATE").ToString
                a(8) = dt.Rows(i).Item("CompSTATECODE").ToString
                a(9) = dt.Rows(i).Item("CompanyAddress").ToString
                a(10) = dt.Rows(i).Item("Email").ToString
                a(11) = dt.Rows(i).Item("CompanyID").ToString
                a(12) = dt.Rows(i).Item("CompCST").ToString

                DataGridView.Rows.Add(a)
            Next
        End If

    End Sub

    Private Sub DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellClick
        ' Only a click in column 13 starts an edit; clicks in other cells do nothing.
        If DataGridView.CurrentRow.Cells(13).Selected = True Then
            If MsgBox("Do you want to Edit this record", MsgBoxStyle.YesNo, "Trader") = MsgBoxResult.Yes Then
                chk = 2
                btnsubmit.Text = "Update"
                ' When the row's CompanyID is 1, the name box is disabled so that company's name
                ' can't be edited.
                If Val(DataGridView.CurrentRow.Cells(11).Value) = 1 Then
                    txtcompname.Enabled = False
                End If
                txtcompname.Text = DataGridView.CurrentRow.Cells(1).Value
                txtprodlicno.Text = DataGridView.CurrentRow.Cells(2).Value
                txtcompphone.Text = DataGridView.CurrentRow.Cells(3).Value
                txtcompvat.Text = DataGridView.CurrentRow.Cells(4).Value
                txtcompGST.Text = DataGridView.CurrentRow.Cells(5).Value
                txtcomppan.Text = DataGridView.CurrentRow.Cells(6).Value
                txtcompSTATE.Text = DataGridView.CurrentRow.Cells(7).Value
                txtcompSTATECODE.Text = DataGridView.CurrentRow.Cells(8).Value
                txtcompaddress.Text = DataGridView.CurrentRow.Cells(9).Value
                txtcompemail.Text = DataGridView.CurrentRow.Cells(10).Value
                ' txtcompid supplies the key for the WHERE clause in btnsubmit_Click.
                txtcompid.Text = DataGridView.CurrentRow.Cells(11).Value
                txtcompcst.Text = DataGridView.CurrentRow.Cells(12).Value
            End If
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        txtcompaddress.Text = ""
        txtcompphone.Text = ""
        txtcompemail.Text = ""
        txtcompvat.Text = ""
        txtcompcst.Text = ""
        txtcompGST.Text = ""
        txtcompSTATECODE.Text = ""
        txtcompSTATE.Text = ""
        txtcomppan.Text = ""
        txtcompname.Text = ""
        btnsubmit.Text = "Add"
        chk = 1
        ' Reloading the grid after clearing the boxes shows any saved update and returns the form
        ' to add mode.
        Call loaddata()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        ' These lines still run after Close and pass the user and office text back to the main
        ' form.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Function verify()
        Dim ret As Integer = 0
        Dim q As Integer
        ' Returns 0 when every check passes and -1 otherwise; both checks run, so the user can see
        ' two messages.
        If txtcompname.Text = "" Then
            MsgBox("Company Name Cannot be Blank")
            ret = -1
        End If

        If chk = 1 Then
            ' The company limit is checked only in add mode and only when the table already has
            ' rows. For example, if the limit read from UserNumber is 3 and there are 3 companies,
            ' 3 < 3 is false, so a message is shown and the result is -1.
            If db.SelectData("Select count(*) from CompanyMaster") > 0 Then
                q = db.SelectData("Select Numbers from UserNumber where ForWhom =2")
                If db.SelectData("Select count(CompanyID) from CompanyMaster") < q Then

                Else
                    MsgBox("Your Permissible Number of Company is Exhausted. Contact Product Manager", MsgBoxStyle.Information, "Trader")
                    ret = -1
                End If
            End If
        End If

        Return ret
    End Function

    Private Function SqlText(ByVal value As String) As String
        ' Doubles single quotes so the value fits inside a quoted SQL literal, turning O'Neil into
        ' O''Neil.
        Return Replace(value, "'", "''")
    End Function

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        Dim rd As Integer
        If verify() = 0 Then
            If chk = 1 Then
                If db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then 'Add
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    btnClose_Click(Nothing, e)
                End If
            ElseIf chk = 2 Then
                If db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then
                    ' The licence is required here but is not written by the update.
                    If txtcompname.Text <> "" And txtprodlicno.Text <> "" And txtcompid.Text <> "" Then
                        rd = 0
                        Dim companyId As Long
                        Dim q As String
                        ' A CompanyID that doesn't parse as a Long sets rd to -1 and shows the
                        ' error message without any database call. Formatting with the invariant
                        ' culture keeps the number as plain digits.
                        If Long.TryParse(txtcompid.Text, companyId) Then
                        q = "Update CompanyMaster set CompanyName='" & SqlText(txtcompname.Text) & "', CompanyAddress='" & SqlText(txtcompaddress.Text) & "'," _
        & " CompanyPh='" & SqlText(txtcompphone.Text) & "'," _
        & " Email='" & SqlText(txtcompemail.Text) & "'," _
        & " CompVAT='" & SqlText(txtcompvat.Text) & "'," _
        & " CompCST='" & SqlText(txtcompcst.Text) & "'," _
        & " CompPAN='" & SqlText(txtcomppan.Text) & "'," _
        & " CompGST='" & SqlText(txtcompGST.Text) & "'," _
        & " CompSTATE='" & SqlText(txtcompSTATE.Text) & "'," _
         & " CompSTATECODE='" & SqlText(txtcompSTATECODE.Text) & "'" _
        & " where CompanyID=" & companyId.ToString(System.Globalization.CultureInfo.InvariantCulture)
                        ' A return of 0 is treated as success.
                        rd = db.Insertall(q)
                        Else
                            rd = -1
                        End If
                        If rd = 0 Then
                            MsgBox("Company Details Updated Successfully")
                        Else
                            MsgBox("Error while updating company details")

                        End If
                    End If
                Else
                    MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                    btnClose_Click(Nothing, e)
                End If
            End If
            ' Runs after every submit that passes verify, whether it succeeded or failed: it
            ' clears the boxes, sets chk back to 1 and reloads the grid.
            Call btncancel_Click(Nothing, e)
        End If
    End Sub

End Class
