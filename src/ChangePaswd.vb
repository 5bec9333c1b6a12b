''' <summary>
''' Lets a user change their login password. A caller sets PassedText and PassedcompText before
''' showing the form, and the load handler then binds the user combo to the single Logintbl row
''' whose Loginid matches the passed user id. On submit, verify runs every check and returns 0 only
''' if all of them pass, including a match against the stored password. After a passing check the
''' password is updated, the fields are cleared and control returns to MainFrm with the same two
''' values.
''' </summary>
Public Class ChangePaswd
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' Load sets this to 2, and submit updates only when it is 2.
    ''' </summary>
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Private _PassedCompText As String
    Private _passedText As String
    Protected Overloads Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cpy As CreateParams = MyBase.CreateParams
            cpy.ClassStyle = cpy.ClassStyle Or &H200
            Return cpy
        End Get
    End Property
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            ' The property also fills txtUsrId, which the load query reads.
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

    Private Sub ChangePaswd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 2
        Me.Text = db.getheader()
        ' Val turns an empty or non-numeric id into 0, so the filter becomes loginid = 0.
        Dim dtb As DataTable = cmn.load_datatable("Select Loginid, LoginName from Logintbl where loginid =" & Val(txtUsrId.Text))
        cmbloginid.DataSource = dtb
        cmbloginid.DisplayMember = "LoginName"
        cmbloginid.ValueMember = "Loginid"
        ' Clearing the text leaves the bound row unselected until the user picks it.
        cmbloginid.Text = ""
    End Sub

    ''' <summary>
    ''' The checks do not stop at the first failure: each failing check shows its own message and
    ''' sets the result to -1.
    ''' </summary>
    Private Function verify()
        Dim inValidValue As Integer = 0
        Dim SelectStr As String
        If cmbloginid.Text = "" Then
            MsgBox("User Name not selected", MsgBoxStyle.Information, "Trader")
            inValidValue = -1
        End If
        If txtpasswrd.Text = "" Then
            MsgBox("Prev Password not given", MsgBoxStyle.Information, "Trader")
            inValidValue = -1
        End If
        If txtnewpsswd.Text = "" Then
            MsgBox("New Password not given", MsgBoxStyle.Information, "Trader")
            inValidValue = -1
        End If
        If txtnewpsswd.Text <> txtcnfpsswd.Text Then
            MsgBox("New Password and Confirm Password Do Not Match", MsgBoxStyle.Information, "Trader")
            inValidValue = -1
        End If
        ' An empty combo text was already reported above, so only typed text that matches no bound
        ' row gets a second message here.
        If cmbloginid.SelectedValue Is Nothing Then
            If cmbloginid.Text <> "" Then
                MsgBox("User Name not selected", MsgBoxStyle.Information, "Trader")
            End If
            inValidValue = -1
        Else
            SelectStr = db.SelectData("Select LoginPassword from Logintbl where Loginid =" & cmbloginid.SelectedValue)
            If txtpasswrd.Text <> SelectStr Then
                MsgBox("Prev Password does not match", MsgBoxStyle.Information, "Trader")
                inValidValue = -1
            End If
        End If
        verify = inValidValue
    End Function

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        cmn.Blank(GroupBox1)
        cmbloginid.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' The ids are read from the text boxes after Close and handed back before MainFrm is
        ' shown.
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If verify() = 0 Then
            If chk = 2 Then
                db.updtusrpasswd(cmbloginid.SelectedValue, txtnewpsswd.Text, txtpasswrd.Text)
                MsgBox("Password Changed Successfully", MsgBoxStyle.Information, "Trader")
            End If
            ' Clears the fields before closing.
            btncancel_Click(Nothing, e)
            Call btnclose_Click(Nothing, e)
        End If
    End Sub
End Class
