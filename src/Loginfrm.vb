Public Class Loginfrm

End Class
