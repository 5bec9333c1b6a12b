Public Class Loginfrm
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim usr As DataTable

    Private Sub Loginfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader()
    End Sub

    ' LOGOUT shows this same form again: it comes back empty.
    Private Sub Loginfrm_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            btncancel_Click(Nothing, e)
            txtloginname.Focus()
        End If
    End Sub

    Private Function verify()
        If txtloginname.Text = "" Then
            MsgBox("Login Name not given", MsgBoxStyle.Information, "Trader")
            Return -1
        End If
        usr = cmn.load_datatable("Select Loginid, LoginPassword, YNActive, CompanyID from LoginTbl where LoginName = ?", New List(Of Object) From {txtloginname.Text})
        If usr.Rows.Count = 0 Then
            MsgBox("Invalid Login Name", MsgBoxStyle.Information, "Trader")
            Return -1
        End If
        If txtpasswrd.Text <> usr.Rows(0)("LoginPassword").ToString Then
            MsgBox("Password does not match", MsgBoxStyle.Information, "Trader")
            Return -1
        End If
        If Not CBool(usr.Rows(0)("YNActive").ToString) Then
            MsgBox("User is Inactive", MsgBoxStyle.Information, "Trader")
            Return -1
        End If
        Return 0
    End Function

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        txtloginname.Text = ""
        txtpasswrd.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Application.Exit()
    End Sub

    ' MainFrm's Load hides this form; LOGOUT shows it again. When Load closes MainFrm without that
    ' (the demo period is over), nothing is left to show and the program ends.
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If verify() = 0 Then
            Dim main As MainFrm = MainFrm
            main.PassedText = usr.Rows(0)("Loginid").ToString
            main.PassedcompText = IIf(Val(usr.Rows(0)("CompanyID").ToString) > 0, usr.Rows(0)("CompanyID").ToString, "1")
            Try
                main.Show()
            Catch ex As ObjectDisposedException
                ' Under Mono a form that its Load closes is disposed before Show returns.
            End Try
            If Not Me.Visible AndAlso main.IsDisposed Then Me.Close()
        End If
    End Sub
End Class
