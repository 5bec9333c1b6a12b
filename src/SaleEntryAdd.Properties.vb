Imports System.Data.OleDb

Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The base parameters are read first and the extra class-style bit is OR'd in, so the styles
    ''' Windows Forms already set are kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Setting this copies the value into txtUsrId, which the save path reads for the permission
    ''' check and the user column.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            Me.txtUsrId.Text = _passedText
        End Set
    End Property
    ''' <summary>
    ''' Setting this fills txtofficeid, whose text goes unquoted into the Companyid filters below,
    ''' so it must hold a number for those queries to parse.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            Me.txtofficeid.Text = _PassedCompText
        End Set
    End Property


    ''' <summary>
    ''' Although named for TextChanged, this runs on KeyDown and acts only on Enter or Tab.
    ''' </summary>
    Private Sub cmbpartyid_TextChanged(sender As Object, e As KeyEventArgs) Handles cmbpartyid.KeyDown
        Dim dt As DataTable
        Dim partysql As String
        Dim sumgrand As Double
        Dim outstanding As Double
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                ' A party counts as known only when its name exists under the current company.
                If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & Me.txtofficeid.Text) > 0 Then
                    dt = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & Me.txtofficeid.Text)
                    cmbpartyid.SelectedValue = dt.Rows(0).Item("SellerPartyID")
                    txtpartyaddress.Text = dt.Rows(0).Item("PartyAddress").ToString()
                    txtcontactno.Text = dt.Rows(0).Item("PartyContactNo").ToString()
                    cmbstate.Text = dt.Rows(0).Item("PartyState").ToString()
                    txtstatecode.Text = dt.Rows(0).Item("StateCode").ToString()
                    txtgstno.Text = dt.Rows(0).Item("PartyGSTNo").ToString()

                    ' The state handler upper-cases the state and looks its code up again, which
                    ' can replace the code loaded just above.
                    cmbstate_AfterUpdate(Nothing, e)

                    sumgrand = 0
                    outstanding = 0
                    partysql = "select count(SellerPartyid) FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                    If db.SelectData(partysql) > 0 Then

                        partysql = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                        partysql = partysql + " FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                        dt = cmn.load_datatable(partysql)
                        If dt.Rows.Count > 0 Then
                            ' Outstanding is total billed less paid and discount: 5000 billed,
                            ' 3000 paid and 200 discount give 1800, shown as "1800.00".
                            sumgrand = dt.Rows(0).Item("SumOfGrandtotalAmount").ToString() - (Val(dt.Rows(0).Item("SumOfPaidAmount").ToString()) + Val(dt.Rows(0).Item("SumOfDiscountAmt").ToString()))
                        End If
                        outstanding = sumgrand
                        txtoutstanding.Text = Format(Val(outstanding), "0.00")
                    Else
                        outstanding = Val(0)
                        txtoutstanding.Text = Format(Val(outstanding), "0.00")
                    End If
                Else
                    ' An unknown name leaves the party fields as they were and only sets this
                    ' flag.
                    newparty = -1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the GST number box.
    ''' </summary>
    Private Sub txtcontactno_TextChanged(sender As Object, e As KeyEventArgs) Handles txtcontactno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Tab
                Me.txtgstno.Focus()
        End Select
    End Sub

End Class
