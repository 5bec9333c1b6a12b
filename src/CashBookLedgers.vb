' Lets a permitted user list cash ledger transactions for a date range and optionally a single
' ledger, as a per-transaction detail or as per-mode sums, then preview and print the result. Load
' checks the permission and fills the ledger picker. The Show button builds one of eight SQL
' queries, loads the rows into the grid and totals the debit and credit columns. Printing reads
' the grid rather than the database, across PrintPage calls that keep their paging state and
' running totals in form-level fields. The user and office ids must be set through the two
' properties before the form loads, because every query and the permission check read them.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Public Class CashBookLedgers
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim REPName As String = ""
    ''' <summary>
    ''' Running debit and credit totals used while printing; they add up across all pages and are
    ''' only drawn on the final page.
    ''' </summary>
    Dim crdamt As Double = 0
    Dim dbtamt As Double = 0
    ''' <summary>
    ''' Page counter, reset in BeginPrint and raised once per PrintPage call.
    ''' </summary>
    Dim PageNumber As Integer
    ''' <summary>
    ''' Reset to zero in BeginPrint and raised by one at the end of each page; the PrintPage while
    ''' loop runs only while it differs from the grid row count.
    ''' </summary>
    Dim RecordIndex As Integer
    ''' <summary>
    ''' -1 means the next page resumes from recpointer; 0 means printing starts from the first grid
    ''' row.
    ''' </summary>
    Dim hasmorerecords As Integer = 0
    ''' <summary>
    ''' Set to -1 when the last page is drawn, so the next print run resets the pointers and totals
    ''' left over from this run.
    ''' </summary>
    Dim isprinted As Integer = 0
    ''' <summary>
    ''' Grid row index where the next page starts drawing.
    ''' </summary>
    Dim recpointer As Integer = 0
    ''' <summary>
    ''' Rows drawn so far in the current print run, across all pages.
    ''' </summary>
    Dim recfinished As Integer = 0
    ''' <summary>
    ''' Rows drawn on the current page; reset at the start of each page.
    ''' </summary>
    Dim norecords As Integer = 0
    ''' <summary>
    ''' Grid row count, read again on every page.
    ''' </summary>
    Dim totalrecords As Integer = 0

    Private _PassedCompText As String
    Private _passedText As String

#Region " Prevent Window Close "
    ''' <summary>
    ''' Adds the Win32 CS_NOCLOSE class style, which disables the window's close box, so the form
    ''' can only be left through the Close button, which returns control to the main form.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Setting this also copies the user id into txtUsrId, where the permission check and the
    ''' queries read it; the text must convert to an integer or CInt fails.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal Value As String)
            _passedText = Value
            txtUsrId.Text = _passedText
        End Set
    End Property
    ''' <summary>
    ''' Setting this also copies the office id into txtofficeid, which limits queries to one company
    ''' for users other than user 1.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
    ''' <summary>
    ''' Runs after the caller has set both passed values, since the permission check reads txtUsrId.
    ''' </summary>
    Private Sub CashBookLedgers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Cash Ledgers"

        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' A result of -1 from the permission lookup allows the report; anything else shows a
        ' message and hands control back to the main form.
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            DataGridView.Rows.Clear()
            rdbtnall.Checked = True
            loadcombo()
            ' Resets the grid and options to the starting state, so the user must pick detail or
            ' summary before showing.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    Private Sub loadcombo()
        Dim dtLED As DataTable
        Dim str As String
        ' User id 1 sees ledgers of every company; other users see only the ledgers of their
        ' office.
        If CInt(txtUsrId.Text) = 1 Then
            str = "Select Ledgerid, LedgerName from LedgerMaster order by LedgerName"
        Else
            str = "Select Ledgerid, LedgerName from LedgerMaster Where CompanyID=" & Val(txtofficeid.Text) & " order by LedgerName"
        End If
        dtLED = cmn.load_datatable(str)
        cmbledger.DataSource = dtLED
        cmbledger.ValueMember = "Ledgerid"
        cmbledger.DisplayMember = "LedgerName"

        ' Clears the displayed text so no ledger looks chosen until the user picks one; btnshow
        ' tests this text.
        cmbledger.Text = ""


    End Sub
 
    ''' <summary>
    ''' Choosing all ledgers hides the picker so its value is not used.
    ''' </summary>
    Private Sub rdbtnall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnall.CheckedChanged
        If rdbtnall.Checked Then
            cmbledger.Visible = False
            Label3.Visible = False
        End If
    End Sub

    Private Sub rdbtnparticular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnparticular.CheckedChanged
        If rdbtnparticular.Checked Then
            cmbledger.Visible = True
            Label3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Passes the user and office ids back to the main form before showing it again.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        clear()
    End Sub

    ''' <summary>
    ''' Hides the results group and unchecks both detail and summary, so btnshow refuses to run
    ''' until one is chosen again.
    ''' </summary>
    Private Sub clear()
        GroupBox4.Visible = False
        DataGridView.Rows.Clear()
        cmbledger.Visible = False
        Label3.Visible = False

        rdbtnall.Checked = True
        rdbtndetail.Checked = False
        rdbtnsummary.Checked = False

    End Sub

    ''' <summary>
    ''' Validates the options, picks one of eight queries by ledger scope, detail or summary, and
    ''' user 1 or not, then fills the grid and totals.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        If rdbtndetail.Checked = False And rdbtnsummary.Checked = False Then
            MsgBox("Please select Any one option to show", MsgBoxStyle.Information, "Trader")
            Exit Sub
        End If

        If rdbtnparticular.Checked = True Then
            If cmbledger.Text = "" Then
                MsgBox("Ledger Not Selected", MsgBoxStyle.Information, "Trader")
                Exit Sub

            End If
        End If

        Dim sql As String
        Dim dbttotal As Double = 0
        Dim crdtotal As Double = 0
        Dim i As Integer
        Dim dtledgers As DataTable
        Dim frdt As String
        Dim todt As String

        ' Swaps the first two fields of the picker text for the # date literal, which is read as
        ' month/day/year; "25/03/2024" becomes "03/25/2024". The picker text must hold at least
        ' ten characters in that layout.
        frdt = dtfordate.Text.Substring(3, 2) + "/" + dtfordate.Text.Substring(0, 2) + "/" + dtfordate.Text.Substring(6, 4)
        todt = dttodate.Text.Substring(3, 2) + "/" + dttodate.Text.Substring(0, 2) + "/" + dttodate.Text.Substring(6, 4)


        If rdbtnall.Checked = True Then     ' all customer

            ' Summary groups by company, ledger and mode, giving one row per ledger and mode with
            ' the summed amount.
            If rdbtnsummary.Checked = True Then        ' summary
                If CInt(txtUsrId.Text) = 1 Then
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Mode, Sum(Amount) AS SumOfAmount, DailyCashTransaction.Ledgerid"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#"
                    sql = sql & " GROUP BY DailyCashTransaction.CompanyID, LedgerName, Mode, DailyCashTransaction.Ledgerid;"

                Else
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Mode, Sum(Amount) AS SumOfAmount, DailyCashTransaction.Ledgerid"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where DailyCashTransaction.CompanyID =" & Val(txtofficeid.Text) & " and (VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#)"
                    sql = sql & "GROUP BY DailyCashTransaction.CompanyID, LedgerName, Mode, DailyCashTransaction.Ledgerid;"

                End If
            ElseIf rdbtndetail.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    ' Detail returns one row per transaction and formats the date in SQL, so the
                    ' grid shows dd/MM/yyyy whatever the machine's date settings.
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Format(VoucherDate,""dd/MM/yyyy"") as VoucherDate1, Mode, Amount AS SumOfAmount, Naration, VoucherNumber"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where (VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#) order by DailyCashTransaction.CompanyID, VoucherDate"

                Else
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Format(VoucherDate,""dd/MM/yyyy"") as VoucherDate1, Mode, Amount AS SumOfAmount, Naration, VoucherNumber"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where DailyCashTransaction.CompanyID =" & Val(txtofficeid.Text) & " and (VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#) order by VoucherDate"

                End If
            End If
        End If

        ' Same four variants as above, each also filtered to the ledger id selected in the picker.
        If rdbtnparticular.Checked = True Then   ' particular customer
            If rdbtnsummary.Checked = True Then    ' Summary
                If CInt(txtUsrId.Text) = 1 Then
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Mode, Sum(Amount) AS SumOfAmount, DailyCashTransaction.Ledgerid"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "# and DailyCashTransaction.Ledgerid =" & Val(cmbledger.SelectedValue)
                    sql = sql & " GROUP BY DailyCashTransaction.CompanyID, LedgerName, Mode, DailyCashTransaction.Ledgerid;"
                Else

                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Mode, Sum(Amount) AS SumOfAmount, DailyCashTransaction.Ledgerid"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where DailyCashTransaction.CompanyID =" & Val(txtofficeid.Text) & " and (VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#) and DailyCashTransaction.Ledgerid =" & Val(cmbledger.SelectedValue)
                    sql = sql & " GROUP BY DailyCashTransaction.CompanyID, LedgerName, Mode, DailyCashTransaction.Ledgerid;"
                End If
            ElseIf rdbtndetail.Checked = True Then
                If CInt(txtUsrId.Text) = 1 Then
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Format(VoucherDate,""dd/MM/yyyy"") as VoucherDate1, Mode, Amount AS SumOfAmount, Naration, VoucherNumber"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "# and DailyCashTransaction.Ledgerid =" & Val(cmbledger.SelectedValue)
                    sql = sql & " order by DailyCashTransaction.CompanyID, VoucherDate"
                Else
                    sql = "SELECT DailyCashTransaction.CompanyID, LedgerName, Format(VoucherDate,""dd/MM/yyyy"") as VoucherDate1, Mode, Amount AS SumOfAmount, Naration, VoucherNumber"
                    sql = sql & " FROM DailyCashTransaction INNER JOIN LedgerMaster ON DailyCashTransaction.Ledgerid = LedgerMaster.Ledgerid"
                    sql = sql & " Where DailyCashTransaction.CompanyID =" & Val(txtofficeid.Text) & " and (VoucherDate >=#" & frdt & "# and VoucherDate <=#" & todt & "#) and DailyCashTransaction.Ledgerid =" & Val(cmbledger.SelectedValue)
                    sql = sql & " order by VoucherDate"
                End If
            End If
        End If

        ' If neither ledger option were checked, sql would be empty here; clear and the radio
        ' handlers always keep one of them checked.
        dtledgers = cmn.load_datatable(sql)

        ' An empty result shows a message and resets the form instead of leaving an old grid in
        ' view.
        If dtledgers.Rows.Count > 0 Then
            GroupBox4.Visible = True
            DataGridView.Rows.Clear()
            dbttotal = 0
            crdtotal = 0


            For i = 0 To dtledgers.Rows.Count - 1
                ' Eleven cells, indexes 0 to 10; only 0 to 6 are filled, and the rest stay empty.
                Dim row As String() = New String(10) {}
                ' The company id is turned into a display name for each row.
                row(0) = db.getcompname(dtledgers.Rows(i).Item("CompanyID").ToString)
                row(1) = dtledgers.Rows(i).Item("LedgerName").ToString
                ' Narration, date and voucher number exist only in the detail query; summary rows
                ' leave those cells blank.
                If rdbtndetail.Checked = True Then
                    row(2) = dtledgers.Rows(i).Item("Naration").ToString
                    row(3) = dtledgers.Rows(i).Item("VoucherDate1").ToString
                    row(6) = dtledgers.Rows(i).Item("VoucherNumber").ToString
                Else
                    row(2) = ""
                    row(3) = ""
                    row(6) = ""
                End If

                ' Mode 1 goes to the debit column 4 and mode 2 to the credit column 5; any other
                ' mode leaves both empty and adds to neither total.
                If dtledgers.Rows(i).Item("Mode").ToString = 1 Then
                    ' "00.00" pads to two digits on each side, so 5.5 shows as "05.50" and 1234 as
                    ' "1234.00".
                    row(4) = Format(Val(dtledgers.Rows(i).Item("SumOfAmount").ToString), "00.00")
                    row(5) = Format(Val(0), "00.00")

                    dbttotal = dbttotal + Val(dtledgers.Rows(i).Item("SumOfAmount").ToString)
                    crdtotal = crdtotal + 0
                ElseIf dtledgers.Rows(i).Item("Mode").ToString = 2 Then
                    row(4) = Format(Val(0), "00.00")
                    row(5) = Format(Val(dtledgers.Rows(i).Item("SumOfAmount").ToString), "00.00")

                    dbttotal = dbttotal + 0
                    crdtotal = crdtotal + Val(dtledgers.Rows(i).Item("SumOfAmount").ToString)
                End If

                DataGridView.Rows.Add(row)
            Next

            ' These on-screen totals come from the query rows; printing computes its own totals
            ' again from the grid cells.
            txtdbttotal.Text = Format(Val(dbttotal), "00.00")
            txtcrdtotal.Text = Format(Val(crdtotal), "00.00")
            ' Shows or hides the narration, date and voucher columns to match the detail or
            ' summary choice.
            If rdbtndetail.Checked = True Then
                Me.DataGridView.Columns.Item(2).Visible = True
                Me.DataGridView.Columns.Item(3).Visible = True
                Me.DataGridView.Columns.Item(6).Visible = True
            Else
                Me.DataGridView.Columns.Item(2).Visible = False
                Me.DataGridView.Columns.Item(3).Visible = False
                Me.DataGridView.Columns.Item(6).Visible = False
            End If
        Else
            MsgBox("No Records found for this Period", MsgBoxStyle.Information, "Trader")
            Call btncancel_Click(Nothing, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Printing works only from rows already in the grid, so Show must run first.
    ''' </summary>
    Private Sub btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprint.Click

        If DataGridView.Rows.Count > 0 Then
            MsgBox("This is a Landscape Print. Change Settings of Printer Accordingly", MsgBoxStyle.Information, "Trader")
            Dim dlgSettings As New PrintDialog
            ' The settings dialog and the preview dialog share one PrintDocument, so the printer
            ' chosen here is the one the preview prints to.
            dlgSettings.Document = Pdcreport
            dlgPreview.Document = Pdcreport
            dlgSettings.AllowSomePages = True

            dlgSettings.Document = Pdcreport
            Dim R As DialogResult = dlgSettings.ShowDialog()
            If R = DialogResult.OK Then
                ' Runs only if the user confirms the printer dialog.
                Call Printbill(Nothing, e)
            End If

        Else
            MsgBox("Nothing to Print", MsgBoxStyle.Information, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs at the start of each print or preview run; the other paging fields are reset inside
    ''' PrintPage through isprinted instead.
    ''' </summary>
    Private Sub pdcReport_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        PageNumber = 0
        RecordIndex = 0
    End Sub

    Private Sub Printbill(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PaperSize and Margins are in hundredths of an inch, so the page is 6.4 by 12 inches with
        ' margins of 0.3 and 0.25 inch.
        Pdcreport.DefaultPageSettings.PaperSize = New PaperSize("Custom", 640, 1200)
        Pdcreport.DefaultPageSettings.Margins = New Margins(30, 30, 25, 25)

        dlgPreview.FindForm.WindowState = FormWindowState.Maximized
        ' A zoom of 1 shows the preview at actual size; showing the dialog starts the run that
        ' raises BeginPrint and PrintPage.
        dlgPreview.PrintPreviewControl.Zoom = 1


        dlgPreview.ShowDialog()

    End Sub


    ''' <summary>
    ''' Draws one page: a title, column headings, up to 26 grid rows from recpointer, a border, and
    ''' then either "Continued" or the totals. The fields keep the state between calls.
    ''' </summary>
    Private Sub pdcReport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        Dim ArialFont As Font
        Dim labelSize As SizeF
        Dim L, T As Integer
        Dim I As Double
        Dim drlis, drsl, drcred As Integer
        Dim txtstring As String

        ' A finished earlier run left isprinted at -1, so the pointers and totals start over;
        ' without this, a print after a preview would resume at the end of the grid.
        If isprinted = -1 Then
            recfinished = 0
            recpointer = 0
            crdamt = 0
            dbtamt = 0
        End If

        norecords = 0
        ' Worked example with 60 rows: page one draws rows 0 to 25, page two rows 26 to 51, and
        ' page three rows 52 to 59 with the totals.
        totalrecords = DataGridView.RowCount

        L = e.PageBounds.Left
        T = e.PageBounds.Top + 15
        ' Horizontal centre of the page, used to centre the title.
        I = e.PageBounds.Width / 2
        L = L + 50

        PageNumber = PageNumber + 1

        Dim descpos As Integer
        Dim headfont As Font

        ArialFont = New Font("Arial", 10, FontStyle.Regular)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Far
        Dim cf As New StringFormat()
        cf.Alignment = StringAlignment.Center

        ' Define font and font size

        T = T + 3
        Dim fntTitleFont As Font
        fntTitleFont = New Font("Times New Roman", 14, FontStyle.Bold)
        fntTitleFont.Dispose()
        fntTitleFont = New Font("Arial", 12, FontStyle.Bold)

        txtstring = "Ledger Print"

        labelSize = e.Graphics.MeasureString(txtstring, fntTitleFont)
        e.Graphics.DrawString(txtstring, fntTitleFont, Brushes.Black, I - labelSize.Width / 2, T - 5)

        T = T + fntTitleFont.Height + 5

        ' The body ends with Exit While once the page is finished, so it normally runs once per
        ' page.
        While RecordIndex <> DataGridView.Rows.Count

            ' Moves the left edge 50 more, so every column below sits at page left plus 100 plus
            ' its offset.
            L = L + 50
            e.Graphics.DrawLine(Pens.Black, L - 110, T - 1, e.MarginBounds.Right + 20, T - 1)
            'descpos = the position from the top where the lines and descriptions start
            descpos = T
            headfont = New Font("Arail", 10, FontStyle.Bold)
            e.Graphics.DrawString("Office ", headfont, Brushes.Black, L, T)
            e.Graphics.DrawString("Ledger Particulars ", headfont, Brushes.Black, L + 150, T)
            If rdbtndetail.Checked = True Then
                e.Graphics.DrawString("Naration", headfont, Brushes.Black, L + 264, T)
                e.Graphics.DrawString("Date", headfont, Brushes.Black, L + 500, T)
            End If
            e.Graphics.DrawString("Debit Amount", headfont, Brushes.Black, L + 760, T)
            e.Graphics.DrawString("Credit Amount ", headfont, Brushes.Black, L + 920, T)

            T = T + headfont.Height - 1
            e.Graphics.DrawLine(Pens.Black, L - 110, T - 1, e.MarginBounds.Right + 20, T - 1)
            T = T + headfont.Height + 2

            ' drsl is the y position of the next data row; T is set again from it after the rows
            ' are drawn.
            drsl = T
            T = T + 300
            drcred = 0

            ArialFont.Dispose()
            ArialFont = New Font("Arial", 10, FontStyle.Bold)
            ' Continuation pages resume at recpointer; a fresh run starts at row 0.
            If hasmorerecords = -1 Then
                For row = recpointer To DataGridView.Rows.Count - 1
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(0).Value, ArialFont, Brushes.Black, L - 80, drsl)
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(1).Value, ArialFont, Brushes.Black, L + 100, drsl)
                    If rdbtndetail.Checked = True Then
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(2).Value, ArialFont, Brushes.Black, L + 210, drsl)
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(3).Value, ArialFont, Brushes.Black, L + 500, drsl)
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(6).Value, ArialFont, Brushes.Black, L + 590, drsl)
                    End If
                    ' Amounts are right-aligned at these x positions through the Far string
                    ' format.
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(4).Value, ArialFont, Brushes.Black, L + 850, drsl, sf)
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(5).Value, ArialFont, Brushes.Black, L + 1000, drsl, sf)

                    ' Totals are taken from the formatted cell text, so the printed totals match
                    ' the digits shown in the grid.
                    dbtamt = dbtamt + Val(DataGridView.Rows(row).Cells(4).Value)
                    crdamt = crdamt + Val(DataGridView.Rows(row).Cells(5).Value)

                    drsl = drsl + ArialFont.Height + 2
                    e.Graphics.DrawLine(Pens.Gray, L - 110, drsl, e.MarginBounds.Right - 10, drsl)
                    norecords = norecords + 1
                    recfinished = recfinished + 1
                    ' The page stops after its 26th row; recpointer records where the next page
                    ' starts.
                    If norecords > 25 Then
                        hasmorerecords = -1
                        recpointer = row + 1
                        Exit For
                    Else
                        ' After the last grid row, recpointer moves past the end and the loop
                        ' stops so the totals can be drawn.
                        If recfinished >= totalrecords Then
                            hasmorerecords = -1
                            recpointer = row + 1
                            Exit For
                        Else
                            hasmorerecords = 0
                        End If
                    End If
                Next
            Else
                ' Same row drawing and stop rules as the branch above, starting from the first
                ' grid row.
                For row = 0 To DataGridView.Rows.Count - 1
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(0).Value, ArialFont, Brushes.Black, L - 80, drsl)
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(1).Value, ArialFont, Brushes.Black, L + 100, drsl)
                    If rdbtndetail.Checked = True Then
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(2).Value, ArialFont, Brushes.Black, L + 210, drsl)
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(3).Value, ArialFont, Brushes.Black, L + 500, drsl)
                        e.Graphics.DrawString(DataGridView.Rows(row).Cells(6).Value, ArialFont, Brushes.Black, L + 590, drsl)
                    End If
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(4).Value, ArialFont, Brushes.Black, L + 850, drsl, sf)
                    e.Graphics.DrawString(DataGridView.Rows(row).Cells(5).Value, ArialFont, Brushes.Black, L + 1000, drsl, sf)

                    dbtamt = dbtamt + Val(DataGridView.Rows(row).Cells(4).Value)
                    crdamt = crdamt + Val(DataGridView.Rows(row).Cells(5).Value)

                    drsl = drsl + ArialFont.Height + 2
                    e.Graphics.DrawLine(Pens.Gray, L - 110, drsl, e.MarginBounds.Right - 10, drsl)
                    norecords = norecords + 1
                    recfinished = recfinished + 1
                    If norecords > 25 Then
                        hasmorerecords = -1
                        recpointer = row + 1
                        Exit For
                    Else
                        If recfinished >= totalrecords Then
                            hasmorerecords = -1
                            recpointer = row + 1
                            Exit For
                        Else
                            hasmorerecords = 0
                        End If
                    End If
                Next
            End If

            L = 0
            T = drsl + 4
            ' The border starts at the heading line and is sized from the final row position; with
            ' L at 0 its width is MarginBounds.Right minus 13.
            drlis = T

            ''''''''''' Begin box '''''''''''''''''
            e.Graphics.DrawRectangle(Pens.Black, L + 4, descpos, L - 60 + e.MarginBounds.Right + 47, drlis - 55)


            ' When this holds, the page is finished as a continuation page or as the last page,
            ' and the loop exits.
            If T >= 120 Or norecords = totalrecords Then
                ' Rows are still left, so another PrintPage call is requested and isprinted stays
                ' 0, so the pointers are kept for it.
                If recfinished < totalrecords Then
                    isprinted = 0

                    e.HasMorePages = True
                    T = T + norecords + 10
                    ArialFont.Dispose()
                    ArialFont = New Font("Arial", 10, FontStyle.Bold)
                    txtstring = " Continued.... "
                    e.Graphics.DrawString(txtstring, ArialFont, Brushes.Black, L + 100, T)

                    ArialFont.Dispose()
                    ArialFont = New Font("Arial", 10, FontStyle.Bold)
                    T = T + ArialFont.Height + 10
                    L = 0
                Else

                    ' Last page: isprinted -1 and hasmorerecords 0 make the next run start again
                    ' from row 0 with zero totals.
                    isprinted = -1
                    hasmorerecords = 0

                    e.HasMorePages = False
                    ArialFont.Dispose()
                    ArialFont = New Font("Arial", 10, FontStyle.Bold)
                    txtstring = " TOTAL "

                    e.Graphics.DrawString(txtstring, ArialFont, Brushes.Black, L + 250, T + 25)

                    ' Totals use the same right-aligned x positions as the amount columns, with
                    ' 100 added because L was reset to 0.
                    txtstring = Format(Val(dbtamt), "00.00")
                    labelSize = e.Graphics.MeasureString(txtstring, ArialFont)
                    e.Graphics.DrawString(txtstring, ArialFont, Brushes.Black, L + 100 + 850, T + 25, sf)

                    ArialFont.Dispose()
                    ArialFont = New Font("Arial", 10, FontStyle.Bold)
                    txtstring = Format(Val(crdamt), "00.00")
                    labelSize = e.Graphics.MeasureString(txtstring, ArialFont)
                    e.Graphics.DrawString(txtstring, ArialFont, Brushes.Black, L + 100 + 1000, T + 25, sf)

                    T = T + ArialFont.Height + 10



                    e.Graphics.DrawLine(Pens.Gray, L - 110, T + 28, e.MarginBounds.Right - 10, T + 28)
                    L = 0
                End If

                ' Leaves the loop after one page of rows, whichever branch ran.
                Exit While


            End If

        End While

        ' Raised once per page; BeginPrint resets it to zero for the next run.
        RecordIndex = RecordIndex + 1
        ArialFont.Dispose()
        fntTitleFont.Dispose()
        If headfont IsNot Nothing Then headfont.Dispose()
    End Sub

End Class
