<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OfferForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.txtofficeid = New System.Windows.Forms.TextBox()
        Me.txtUsrId.Visible = False
        Me.txtofficeid.Visible = False
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.txtofficeid)
    End Sub

    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
End Class
