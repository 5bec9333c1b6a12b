''' <summary>
''' Reprints a cash receipt or payment voucher from DailyCashTransaction for the current office.
''' Load needs permission code 4 on the module mapped from the report name; it then binds the
''' voucher combo and clears the fields. Show looks up the chosen voucher and fills the text boxes.
''' Print opens a print dialog and then a preview of Pdcreport, whose PrintPage handler draws the
''' voucher from those text boxes, so the output reflects what the boxes hold at print time.
''' </summary>
Public Class CashVoucherReprint
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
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
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property

    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property

    Private Sub CashVoucherReprint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Cash Voucher Reprint"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Only this office's vouchers are listed, ordered by transaction id.
            cmbvoucherno.DataSource = cmn.load_datatable("Select DailyCashTransid, VoucherNumber from DailyCashTransaction where CompanyID = ? order by DailyCashTransid", New List(Of Object) From {Val(txtofficeid.Text)})
            cmbvoucherno.DisplayMember = "VoucherNumber"
            cmbvoucherno.ValueMember = "DailyCashTransid"
            ' Clearing the combo text right after binding means no voucher is shown until one is
            ' picked.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        cmbvoucherno.Text = ""
        txtvoucherdate.Text = ""
        txtledger.Text = ""
        txtmode.Text = ""
        txtamount.Text = ""
        txtnaration.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim dt As DataTable
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            If cmbvoucherno.Text = "" Then
                MsgBox("Select Voucher Number", MsgBoxStyle.Information, "Trader")
                Exit Sub
            End If
            ' The date is formatted as day/month/year by the query. The query must match both the
            ' transaction id and the office id, so an id belonging to another office ends in
            ' Voucher Not Found.
            dt = cmn.load_datatable("SELECT format(VoucherDate,""dd/MM/yyyy"") as VoucherDate1, LedgerName, Mode, Amount, Naration FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid" _
                & " WHERE DailyCashTransid = ? and DailyCashTransaction.CompanyID = ?", New List(Of Object) From {Val(CStr(cmbvoucherno.SelectedValue)), Val(txtofficeid.Text)})
            If dt.Rows.Count > 0 Then
                txtvoucherdate.Text = dt.Rows(0)("VoucherDate1").ToString
                txtledger.Text = dt.Rows(0)("LedgerName").ToString
                ' Mode 1 shows as Receipt; any other value, a blank included, shows as Payment.
                txtmode.Text = IIf(Val(dt.Rows(0)("Mode").ToString) = 1, "Receipt", "Payment")
                txtamount.Text = Format(Val(dt.Rows(0)("Amount").ToString), "0.00")
                txtnaration.Text = dt.Rows(0)("Naration").ToString
            Else
                MsgBox("Voucher Not Found", MsgBoxStyle.Information, "Trader")
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A filled amount box shows that a voucher has been loaded, so printing is refused until
        ' Show has found one.
        If txtamount.Text <> "" Then
            Dim pr As New PrintDialog
            pr.Document = Pdcreport
            If pr.ShowDialog() = DialogResult.OK Then
                ' PaperSize is in hundredths of an inch, so 850 by 550 gives an 8.5 by 5.5 inch
                ' page. The margins are 0.3 inch left and right and 0.25 inch top and bottom.
                Pdcreport.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Custom", 850, 550)
                Pdcreport.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(30, 30, 25, 25)
                ' The dialog only picks the printer; the output goes through the preview window,
                ' from which the user prints.
                dlgPreview.Document = Pdcreport
                dlgPreview.ShowDialog()
            End If
        Else
            MsgBox("Nothing to Print", MsgBoxStyle.Information, "Trader")
        End If
    End Sub

    Private Sub Pdcreport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        Dim fnt As New Font("Times New Roman", 11, FontStyle.Regular)
        Dim bfnt As New Font("Times New Roman", 14, FontStyle.Bold)
        Dim L As Integer = e.MarginBounds.Left
        Dim T As Integer = e.MarginBounds.Top
        Dim cf As New StringFormat()
        cf.Alignment = StringAlignment.Center
        Dim I As Integer = (e.MarginBounds.Left + e.MarginBounds.Right) / 2

        e.Graphics.DrawString(db.getcompname(Val(txtofficeid.Text)), bfnt, Brushes.Black, I, T, cf)
        T = T + 30
        ' The title follows the mode text that Show set.
        e.Graphics.DrawString(IIf(txtmode.Text = "Receipt", "CASH RECEIPT VOUCHER", "CASH PAYMENT VOUCHER"), bfnt, Brushes.Black, I, T, cf)
        ' Each line moves T down by a fixed step; the larger gaps of 45 and 90 set off the heading
        ' and leave room for the signatures.
        T = T + 45
        e.Graphics.DrawString("Voucher No. : " & cmbvoucherno.Text, fnt, Brushes.Black, L, T)
        ' The date sits 560 units to the right of the left margin, on the same line as the voucher
        ' number.
        e.Graphics.DrawString("Date : " & txtvoucherdate.Text, fnt, Brushes.Black, L + 560, T)
        T = T + 30
        e.Graphics.DrawString("Ledger : " & txtledger.Text, fnt, Brushes.Black, L, T)
        T = T + 30
        e.Graphics.DrawString("Narration : " & txtnaration.Text, fnt, Brushes.Black, L, T)
        T = T + 30
        e.Graphics.DrawString("Amount : " & txtamount.Text, fnt, Brushes.Black, L, T)
        T = T + 30
        e.Graphics.DrawString("Rupees " + rtoW.RupeesToWord1(txtamount.Text) + " Only", fnt, Brushes.Black, L, T)
        T = T + 90
        e.Graphics.DrawString("Receiver's Signature", fnt, Brushes.Black, L, T)
        e.Graphics.DrawString("Authorised Signatory", fnt, Brushes.Black, L + 600, T)
        ' The whole voucher is drawn on a single page.
        e.HasMorePages = False
    End Sub
End Class
