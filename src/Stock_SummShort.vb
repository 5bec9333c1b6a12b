Public Class Stock_SummShort

    Public Property PassedText() As String
        Set(ByVal value As String)
            txtUsrId.Text = value
        End Set
        Get
            Return txtUsrId.Text
        End Get
    End Property

    Public Property PassedcompText() As String
        Set(ByVal value As String)
            txtofficeid.Text = value
        End Set
        Get
            Return txtofficeid.Text
        End Get
    End Property

End Class
