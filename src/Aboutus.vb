''' <summary>
''' Fills the window title and four labels from header values returned by db, and on close hands the
''' logged-in user id and office id back to MainFrm before showing it again. Callers set PassedText
''' and PassedcompText before showing the form; the setters copy the values into txtUsrId and
''' txtofficeid.
''' </summary>
Public Class Aboutus
    Dim db As New clsDB

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The extra class-style bit is ORed in, so the style bits inherited from the base form
            ' are kept.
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

    Private Sub Aboutus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        ' Header tags 1 to 4 fill the product, contact, phone and email labels, in that order.
        lblproduct.Text = db.getHeadertag(1)
        lbldeveloper.Text = "Contact : " & db.getHeadertag(2)
        lblphone.Text = "Phone : " & db.getHeadertag(3)
        lblemail.Text = "email : " & db.getHeadertag(4)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' MainFrm receives the ids from the text boxes that the setters filled.
        MainFrm.PassedText = Me.txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
End Class
