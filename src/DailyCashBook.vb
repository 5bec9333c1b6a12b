''' <summary>
''' Shows one office's cash receipts and payments for a chosen day, with the opening balance, totals
''' and closing balance, and prints them as a paged report. Load finds the module from the report
''' name and needs permission kind 4, which Show checks again. Show fills the grid and the four
''' balance boxes. Printing reads those same controls instead of querying again, so it prints
''' whatever was last shown. BeginPrint resets RecordIndex, and PrintPage advances it across pages.
''' </summary>
Public Class DailyCashBook
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""
    ''' <summary>
    ''' Index of the next grid row to print. It carries over between PrintPage calls within one
    ''' print job and is reset in BeginPrint.
    ''' </summary>
    Dim RecordIndex As Integer = 0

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

    Private Sub DailyCashBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Daily Cash Book"
        ' The module id is looked up from the report name through GetReportTyp and GetModuleid, so
        ' changing REPName changes which permissions apply.
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Cancel is reused here to clear the grid and totals and set the date picker to today.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DataGridView.Rows.Clear()
        dtcashdate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        txtopeningbal.Text = ""
        txtrcpttotal.Text = ""
        txtpaytotal.Text = ""
        txtclosingbal.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    ' Cash is kept per office, so every user sees the cash book of the office in txtofficeid (as in
    ' CashBookEntry). Mode 1 is a receipt, any other a payment.
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim d, str As String
        Dim dt As DataTable
        Dim amt, rcpt, pay, opbal As Double
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' Reorders the picker text from DD/MM/YYYY to MM/DD/YYYY for Getopeningbal. It reads
            ' fixed positions, so it needs a two-digit day and month and a four-digit year with
            ' the day first.
            d = dtcashdate.Text.Substring(3, 2) & "/" & dtcashdate.Text.Substring(0, 2) & "/" & dtcashdate.Text.Substring(6, 4)
            str = "SELECT VoucherNumber, LedgerName, Naration, Mode, Amount"
            str = str & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
            str = str & " WHERE DailyCashTransaction.CompanyID = ? and VoucherDate = ? ORDER BY DailyCashTransid"
            ' The transaction query takes the picker's Date value with the time removed, so only
            ' the opening-balance string needs reordering.
            dt = cmn.load_datatable(str, New List(Of Object) From {Val(txtofficeid.Text), dtcashdate.Value.Date})
            DataGridView.Rows.Clear()
            ' rcpt and pay start at 0 and add up across all rows of the day.
            For i As Integer = 0 To dt.Rows.Count - 1
                amt = Val(dt.Rows(i)("Amount").ToString)
                If Val(dt.Rows(i)("Mode").ToString) = 1 Then
                    rcpt = rcpt + amt
                    ' Cells are: serial, voucher, ledger, narration, receipt amount, and an empty
                    ' payment cell. Payments below swap the last two.
                    DataGridView.Rows.Add(New String() {i + 1, dt.Rows(i)("VoucherNumber").ToString, dt.Rows(i)("LedgerName").ToString, dt.Rows(i)("Naration").ToString, Format(amt, "0.00"), ""})
                Else
                    pay = pay + amt
                    DataGridView.Rows.Add(New String() {i + 1, dt.Rows(i)("VoucherNumber").ToString, dt.Rows(i)("LedgerName").ToString, dt.Rows(i)("Naration").ToString, "", Format(amt, "0.00")})
                End If
            Next
            ' The opening balance is fetched for the reordered date string and the office. Val
            ' makes an empty or non-numeric result 0.
            opbal = Val(db.Getopeningbal(d, Val(txtofficeid.Text)))
            txtopeningbal.Text = Format(opbal, "0.00")
            txtrcpttotal.Text = Format(rcpt, "0.00")
            txtpaytotal.Text = Format(pay, "0.00")
            ' For example, opening 1000.00 plus receipts 250.00 minus payments 400.00 gives a
            ' closing balance of 850.00.
            txtclosingbal.Text = Format(opbal + rcpt - pay, "0.00")
            ' The balance boxes are filled before this check, so the opening and closing balances
            ' appear even when the day has no entries.
            If dt.Rows.Count = 0 Then
                MsgBox("No Records found for this Date", MsgBoxStyle.Information, "Trader")
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click
        ' Printing needs at least one grid row. The preview dialog drives the Pdcreport events.
        If DataGridView.Rows.Count > 0 Then
            Dim dlgSettings As New PrintDialog
            dlgSettings.Document = Pdcreport
            If dlgSettings.ShowDialog() = DialogResult.OK Then
                ' The paper size and margins are set after the dialog closes and replace any paper
                ' chosen there. Units are hundredths of an inch, so 850 by 1100 is 8.5 by 11
                ' inches.
                Pdcreport.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Custom", 850, 1100)
                Pdcreport.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(30, 30, 25, 25)
                dlgPreview.Document = Pdcreport
                dlgPreview.ShowDialog()
            End If
        Else
            MsgBox("Nothing to Print", MsgBoxStyle.Information, "Trader")
        End If
    End Sub

    Private Sub Pdcreport_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        ' Each preview or print starts again from the first row. Without this reset, a second run
        ' would start past the end and print no rows.
        RecordIndex = 0
    End Sub

    ' Every page has the heading and the opening balance; 26 rows a page; the last page ends with the
    ' totals and the closing balance.
    Private Sub Pdcreport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        Dim fnt As New Font("Arial", 10, FontStyle.Regular)
        Dim bfnt As New Font("Arial", 10, FontStyle.Bold)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Far
        ' Left offsets of the six columns from the margin. Columns 4 and 5 are drawn
        ' right-aligned, so their offsets mark where the text ends.
        Dim pos() As Integer = {0, 40, 190, 360, 690, 790}
        Dim L As Integer = e.MarginBounds.Left
        Dim T As Integer = e.MarginBounds.Top
        Dim n As Integer = 0

        e.Graphics.DrawString("Daily Cash Book  " & db.getcompname(Val(txtofficeid.Text)) & "  Date : " & dtcashdate.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, L, T)
        T = T + 30
        e.Graphics.DrawString("Opening Balance : " & txtopeningbal.Text, bfnt, Brushes.Black, L, T)
        T = T + 25
        e.Graphics.DrawLine(Pens.Black, L, T - 2, e.MarginBounds.Right, T - 2)
        For c As Integer = 0 To 5
            e.Graphics.DrawString(DataGridView.Columns(c).HeaderText, bfnt, Brushes.Black, L + pos(c), T, If(c > 3, sf, StringFormat.GenericDefault))
        Next
        T = T + bfnt.Height + 2
        e.Graphics.DrawLine(Pens.Black, L, T - 2, e.MarginBounds.Right, T - 2)
        ' Prints up to 26 rows from RecordIndex; for example, 60 rows fill pages of 26, 26 and 8.
        While RecordIndex < DataGridView.Rows.Count And n < 26
            For c As Integer = 0 To 5
                e.Graphics.DrawString(CStr(DataGridView.Rows(RecordIndex).Cells(c).Value), fnt, Brushes.Black, L + pos(c), T, If(c > 3, sf, StringFormat.GenericDefault))
            Next
            T = T + fnt.Height + 4
            RecordIndex = RecordIndex + 1
            n = n + 1
        End While
        e.Graphics.DrawLine(Pens.Black, L, T, e.MarginBounds.Right, T)
        ' If rows remain, the page is marked Continued and HasMorePages makes PrintPage run again
        ' for the next page.
        If RecordIndex < DataGridView.Rows.Count Then
            e.Graphics.DrawString(" Continued.... ", bfnt, Brushes.Black, L, T + 5)
            e.HasMorePages = True
        Else
            ' The totals use the same offsets and right alignment as the receipt and payment
            ' columns, so they line up under them.
            e.Graphics.DrawString(" TOTAL ", bfnt, Brushes.Black, L + pos(2), T + 5)
            e.Graphics.DrawString(txtrcpttotal.Text, bfnt, Brushes.Black, L + pos(4), T + 5, sf)
            e.Graphics.DrawString(txtpaytotal.Text, bfnt, Brushes.Black, L + pos(5), T + 5, sf)
            e.Graphics.DrawString("Closing Balance : " & txtclosingbal.Text, bfnt, Brushes.Black, L, T + 35)
            e.HasMorePages = False
        End If
    End Sub
End Class
