' Reprints a saved sale bill. After a permission check on load, the user picks a party, then one
' of that party's cash memo numbers. The Show button then reads the memo's main and detail rows
' into header text boxes and the PrintINVGrid item grid. Printing reads that grid and those text
' boxes, not the database rows, so Show must fill them first. The print path runs from the Print
' button through the print dialog and Printbill to the preview dialog, whose rendering raises
' BeginPrint and then PrintPage once per page; PrintPage paginates at 15 items per page through
' class fields that persist between pages and between print runs.
Imports System.Drawing.Printing

Public Class SaleReprint
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Resolved in Load from the report name "Sale Bill Reprint"; it is the module passed to each
    ''' GetPermission check.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0
    Dim REPName As String = ""
    ''' <summary>
    ''' Both are reset to 0 in BeginPrint and incremented once per PrintPage call; RecordIndex is
    ''' also what the page loop compares against the grid's row count.
    ''' </summary>
    Dim PageNumber As Integer
    Dim RecordIndex As Integer
    Dim billmnid As Double
    ''' <summary>
    ''' Chooses where PrintPage starts reading the grid: 0 starts at row 0, -1 starts at recpointer.
    ''' It is set to -1 whenever a page's item loop stops, and BeginPrint does not reset it, so once
    ''' a page has stopped, later pages and later runs read from recpointer.
    ''' </summary>
    Dim hasmorerecords As Integer = 0
    Dim totalsqft As Double = 0
    Dim totrollqty As Double = 0
    Dim totlitreqty As Double = 0
    Dim totpcsqty As Double = 0
    Dim totitmstotal As Double = 0
    Dim sgsttot As Double = 0
    Dim cgsttot As Double = 0
    Dim sg_cgPerc As String = ""
    ''' <summary>
    ''' Set to -1 when the totals page is drawn and to 0 when a continuation page is drawn.
    ''' PrintPage sees -1 on entry and resets recfinished, recpointer and sg_cgPerc, which is how a
    ''' second run (for example printing from the preview after it has rendered) starts again from
    ''' the first item.
    ''' </summary>
    Dim isprinted As Integer = 0
    ''' <summary>
    ''' recpointer is the grid index of the next item to draw, and recfinished counts the items
    ''' drawn so far in the current run; both carry across pages.
    ''' </summary>
    Dim recpointer As Integer = 0
    Dim recfinished As Integer = 0
    ''' <summary>
    ''' Counts the items drawn on the current page and is zeroed at the start of each PrintPage
    ''' call; reaching 15 ends the page.
    ''' </summary>
    Dim norecords As Integer = 0
    ''' <summary>
    ''' Refreshed from PrintINVGrid.RowCount on each page; reaching it with recfinished selects the
    ''' totals page.
    ''' </summary>
    Dim totalrecords As Integer = 0
    Private _PassedCompText As String
    Private _passedText As String

    'Disables the window's close button
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' CreateParams is read when the window handle is created, so the OR-ed class style
            ' holds for the life of that handle; with the close box gone, btnclose, which also
            ' reshows MainFrm, is the way out the form provides.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

#Region "public Variables"
    ''' <summary>
    ''' Setting this copies the user id into txtUsrId, which Load, loadcombo and the memo lookups
    ''' read. It must hold a whole number because those paths pass it to CInt, and it must be set
    ''' before the form loads for the permission check to see it.
    ''' </summary>
    Public Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            txtUsrId.Text = _passedText
        End Set
    End Property
    ''' <summary>
    ''' Setting this copies the office id into txtofficeid; loadcombo reads it through Val, so a
    ''' blank or non-numeric value filters on company 0.
    ''' </summary>
    Public Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            txtofficeid.Text = _PassedCompText
        End Set
    End Property
#End Region

#Region "Form Events"
    ''' <summary>
    ''' The four GetPermission checks on the same module are joined with Or, which evaluates all
    ''' four, and any one returning -1 is enough to load the party list. Otherwise the form shows a
    ''' message and goes through btnclose_Click, which closes it and reshows MainFrm.
    ''' </summary>
    Private Sub SaleReprint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chk = 1
        Me.Text = db.getheader()
        REPName = "Sale Bill Reprint"
        ' The module id comes from the report name through GetReportTyp and then GetModuleid, so
        ' changing REPName changes which permissions apply.
        Moduleid = db.GetModuleid((db.GetReportTyp(REPName)))
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            Call loadcombo()
            Call clear()
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            Call btnclose_Click(Nothing, e)
        End If

    End Sub
#End Region
#Region "Background Work"
    ''' <summary>
    ''' Fills the party combo with the distinct parties that appear on sales. User id 1 gets each
    ''' such party; any other user gets only parties having a detail line whose CompanyID equals the
    ''' office id. The combo shows PartyName and keeps SellerPartyid as its value, which the memo
    ''' lookups then read.
    ''' </summary>
    Private Sub loadcombo()
        Dim sqry As String
        Dim dtcmb As DataTable
        If CInt(txtUsrId.Text) = 1 Then
            sqry = "SELECT distinct SaleTableMain.SellerPartyid, PartyName "
            sqry = sqry & " FROM SellerPartyMaster INNER JOIN SaleTableMain ON SellerPartyMaster.SellerPartyid = SaleTableMain.SellerPartyid"
            sqry = sqry & " order by PartyName, SaleTableMain.SellerPartyid;"
        Else
            sqry = "SELECT distinct SaleTableMain.SellerPartyid, PartyName "
            sqry = sqry & " FROM (SaleTableMain INNER JOIN SellerPartyMaster ON SaleTableMain.SellerPartyID = SellerPartyMaster.SellerPartyID) INNER JOIN SaleTableDetail ON SaleTableMain.SaleID = SaleTableDetail.SaleID"
            ' Val turns the office id into a number, so a blank or non-numeric txtofficeid yields
            ' CompanyID=0 in the filter.
            sqry = sqry & " Where SaleTableDetail.CompanyID=" & Val(txtofficeid.Text) & " order by PartyName, SaleTableMain.SellerPartyid;"
        End If

        dtcmb = cmn.load_datatable(sqry)
        cmbpartyid.DataSource = dtcmb
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyid"
    End Sub
    ''' <summary>
    ''' Closes this form and hands the user and office ids back to MainFrm before showing it; Load
    ''' also calls this when permission is refused.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub
    ''' <summary>
    ''' Despite its name, this runs when the party combo loses focus. It reloads the memo combo for
    ''' the selected party: user id 1 sees each memo of the party, other users only memos with
    ''' YNPermanent=-1. An empty party text shows a message and moves focus to btnclose instead.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbpartyid.LostFocus
        If cmbpartyid.Text <> "" Then
            Dim sqry As String
            Dim dtcmb As DataTable
            If CInt(txtUsrId.Text) = 1 Then
                sqry = "SELECT distinct CashMemoNumb FROM SaleTableMain"
                sqry = sqry & " WHERE SellerPartyid = " & Val(cmbpartyid.SelectedValue)
                sqry = sqry & " ORDER BY CashMemoNumb;"
            Else
                sqry = "SELECT distinct CashMemoNumb FROM SaleTableMain"
                sqry = sqry & " WHERE SellerPartyid = " & Val(cmbpartyid.SelectedValue) & " and YNPermanent=-1"
                sqry = sqry & " ORDER BY CashMemoNumb;"
            End If
            dtcmb = cmn.load_datatable(sqry)
            cmbcashmemoid.DataSource = dtcmb
            cmbcashmemoid.DisplayMember = "CashMemoNumb"
            cmbcashmemoid.ValueMember = "CashMemoNumb"
        Else
            MsgBox("Select Party")
            btnclose.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Tab or Enter on the party combo reloads the memo combo and moves focus to it. Both user
    ''' branches here list all of the party's memos. The Focus call that follows makes the party
    ''' combo lose focus, which raises the LostFocus handler above, and that handler reloads the
    ''' list with its own per-user filter.
    ''' </summary>
    Private Sub cmbpartyid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbpartyid.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Return
                If cmbpartyid.Text <> "" Then
                    Dim sqry As String
                    Dim dtcmb As DataTable
                    If CInt(txtUsrId.Text) = 1 Then
                        sqry = "SELECT distinct CashMemoNumb FROM SaleTableMain"
                        sqry = sqry & " WHERE SellerPartyid = " & Val(cmbpartyid.SelectedValue)
                        sqry = sqry & " ORDER BY CashMemoNumb;"
                    Else
                        sqry = "SELECT distinct CashMemoNumb FROM SaleTableMain"
                        sqry = sqry & " WHERE SellerPartyid = " & Val(cmbpartyid.SelectedValue)
                        sqry = sqry & " ORDER BY CashMemoNumb;"
                    End If
                    dtcmb = cmn.load_datatable(sqry)
                    cmbcashmemoid.DataSource = dtcmb
                    cmbcashmemoid.DisplayMember = "CashMemoNumb"
                    cmbcashmemoid.ValueMember = "CashMemoNumb"
                    cmbcashmemoid.Focus()
                Else
                    btnclose.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Tab or Enter on the memo combo moves focus to btnshow so a memo can be loaded from the
    ''' keyboard.
    ''' </summary>
    Private Sub cmbcashmemoid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbcashmemoid.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Return
                btnshow.Focus()
        End Select


    End Sub
    ''' <summary>
    ''' Clears the loaded bill and unlocks the two combos that btnshow_Click disabled. It then
    ''' blanks the controls in GroupBox3, reloads the party list and shrinks the logo to a 60 by 60
    ''' thumbnail.
    ''' </summary>
    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        PrintINVGrid.Rows.Clear()

        cmbpartyid.Enabled = True
        cmbcashmemoid.Enabled = True

        cmn.Blank(GroupBox3)
        Call loadcombo()
        ' bm1 is a copy of the current logo and the thumbnail is a new image, so both the copy and
        ' the old logo can be disposed once the picture box points at the thumbnail. The
        ' assignment has to come before oldlogo.Dispose, or the picture box would hold a disposed
        ' image.
        Dim bm1 As New Bitmap(pctcomplogo.Image)
        Dim oldlogo As Image = pctcomplogo.Image
        pctcomplogo.Image = bm1.GetThumbnailImage(60, 60, Nothing, Nothing) ' invokes shrinking
        bm1.Dispose()
        oldlogo.Dispose()
    End Sub
    ''' <summary>
    ''' Returns 0 when both combos have text and -1 otherwise. Both checks always run, so a user
    ''' missing both values sees two messages. The function declares no return type, so the caller
    ''' compares the boxed integer with 0.
    ''' </summary>
    Private Function verify()
        Dim verified As Integer = 0
        If cmbpartyid.Text = "" Then
            MsgBox("Party Cannot be blank", MsgBoxStyle.Information)
            verified = -1
        End If
        If cmbcashmemoid.Text = "" Then
            MsgBox("Cash Memo Cannot be blank", MsgBoxStyle.Information)
            verified = -1
        End If
        Return verified
    End Function
    Private Sub clear()
    End Sub
    ''' <summary>
    ''' Loads one memo into the form. The query joins main and detail rows for the selected memo
    ''' number, so header columns repeat on each row and are read from row 0, while each row becomes
    ''' one grid line in SLno order. Tax totals come from summing the detail rows; the item total,
    ''' discount, grand total, paid and due amounts come straight from the main record.
    ''' </summary>
    Private Sub btnshow_Click(sender As System.Object, e As System.EventArgs) Handles btnshow.Click
        If verify() = 0 Then
            Dim sqry As String
            sqry = "select SaleTableMain.SaleID, CashMemoNumb, format(CashMemoDate,""dd/MM/yyyy"") as CashMemoDate1, SellerPartyID, TotalSaleAmount, Groupid, ProductCompanyID, Productid, ProductItemID, PregstRate,"
            sqry = sqry & " Quantity, UnitPrice, BillValue, TotalSalePrice, TotalSaleAmount, GrandtotalAmount, SGSTPERC, SGSTAMT, CGSTPERC, CGSTAMT, HSNCODE, IGSTPerc, IGSTAmt, PaidAmount, BalanceAmount, DiscountAmount, YNChallanAttached"
            sqry = sqry & " from SaleTableMain inner join SaleTableDetail on SaleTableDetail.SaleID= SaleTableMain.SaleID"
            ' Single quotes in the memo number are doubled so the value can sit inside the quoted
            ' SQL literal; for example, O'1 becomes O''1.
            sqry += " where CashMemoNumb='" + Replace(CStr(cmbcashmemoid.SelectedValue), "'", "''") + "'"
            sqry = sqry & " Order by SLno"
            Dim dtshow As DataTable = cmn.load_datatable(sqry)
            If dtshow.Rows.Count > 0 Then
                PrintINVGrid.Rows.Clear()
                ' Locking the combos keeps the memo and party on screen matched to the grid, since
                ' printing reads cmbcashmemoid.Text and cmbpartyid.Text; btncancel_Click unlocks
                ' them.
                cmbcashmemoid.Enabled = False
                cmbpartyid.Enabled = False

                dtinvoicedate.Text = dtshow.Rows(0)("CashMemoDate1").ToString
                txtorderitmtotal.Text = dtshow.Rows(0)("TotalSaleAmount").ToString
                txtdiscamt.Text = dtshow.Rows(0)("DiscountAmount").ToString
                txtorderamt.Text = dtshow.Rows(0)("GrandtotalAmount").ToString
                txtpaidamt.Text = dtshow.Rows(0)("PaidAmount").ToString
                txtdueamt.Text = dtshow.Rows(0)("BalanceAmount").ToString

                ' SelectedValue picks the party by id, and then Text is overwritten with the
                ' result of getPartyName; that Text is what printing uses to look up the buyer's
                ' details by name.
                cmbpartyid.SelectedValue = dtshow.Rows(0)("SellerPartyID").ToString
                cmbpartyid.Text = db.getPartyName(dtshow.Rows(0)("SellerPartyID").ToString, 1)
                ' Convert.ToBoolean on the string form accepts only True or False, so a null or
                ' numeric YNChallanAttached value raises an exception here. When a challan is
                ' attached, its number and SaleMemoDate are looked up by this sale memo number.
                If Convert.ToBoolean(dtshow.Rows(0)("YNChallanAttached").ToString) = True Then
                    txtchallannumb.Text = db.SelectData("Select ChallanMemoNumb from ChallanTableMain where SaleMemoNumb='" + Replace(CStr(cmbcashmemoid.SelectedValue), "'", "''") + "'")
                    dtchallandate.Text = db.SelectData("Select format(SaleMemoDate,""dd/MM/yyyy"") as SaleMemoDate1 from ChallanTableMain where SaleMemoNumb='" + Replace(CStr(cmbcashmemoid.SelectedValue), "'", "''") + "'")
                End If


                ' slno is a String counter: CDbl("0")+1 gives 1, which is stored back as "1", so
                ' grid numbering starts at 1 and follows SLno order.
                Dim slno As String = 0, taxablevalue As Double = 0
                Dim sgintotamt As Double = 0
                Dim cgintotamt As Double = 0
                Dim igintotamt As Double = 0
                ' The discount is the main record's value from row 0, not a per-line sum; Val
                ' reads a blank as 0.
                Dim discnt As Double = Val(dtshow.Rows(0)("DiscountAmount").ToString)
                Dim Grandtotal As Double = 0
                For a As Integer = 0 To dtshow.Rows.Count - 1
                    slno = CDbl(slno) + 1
                    ' Cell positions matter. Printing reads cell 0 (serial), 1 (product and item
                    ' names), 4 (quantity), 5 (rate rounded to 3 places), 6 (BillValue) and 15
                    ' (HSN code). The tax columns land in cells 8 to 11, 13 and 14, and the
                    ' Nothing entries leave the other columns blank.
                    Dim row As String() = New String() {slno, db.getProduct(dtshow.Rows(a)("GroupID").ToString, dtshow.Rows(a)("ProductCompanyID").ToString, dtshow.Rows(a)("ProductID").ToString) & " " & db.getItem(dtshow.Rows(a)("GroupID").ToString, dtshow.Rows(a)("ProductCompanyID").ToString, dtshow.Rows(a)("ProductID").ToString, dtshow.Rows(a)("ProductItemID").ToString), Nothing, Nothing, dtshow.Rows(a)("Quantity").ToString, Math.Round((Val(dtshow.Rows(a)("PregstRate").ToString)), 3), dtshow.Rows(a)("BillValue").ToString, dtshow.Rows(a)("TotalSalePrice").ToString, dtshow.Rows(a)("SGSTPERC").ToString, dtshow.Rows(a)("SGSTAMT").ToString, dtshow.Rows(a)("CGSTPERC").ToString, dtshow.Rows(a)("CGSTAMT").ToString, Nothing, dtshow.Rows(a)("IGSTPerc").ToString, dtshow.Rows(a)("IGSTAmt").ToString, dtshow.Rows(a)("HSNCODE").ToString, Nothing, Nothing, Nothing, Nothing, Nothing}
                    PrintINVGrid.Rows.Add(row)
                    ' CDbl raises an exception on an empty string, so a null BillValue, SGSTAMT,
                    ' CGSTAMT or IGSTAmt in any row stops the load. taxablevalue uses Val instead
                    ' and reads a blank as 0.
                    Grandtotal = Grandtotal + CDbl(dtshow.Rows(a)("BillValue").ToString)
                    sgintotamt = sgintotamt + CDbl(dtshow.Rows(a)("SGSTAMT").ToString)
                    cgintotamt = cgintotamt + CDbl(dtshow.Rows(a)("CGSTAMT").ToString)
                    igintotamt = igintotamt + CDbl(dtshow.Rows(a)("IGSTAmt").ToString)
                    ' Each row overwrites txtsgcgperc, so the last row's CGST rate is printed
                    ' beside both the SGST and CGST totals; with rows at 9 and 6, the bill shows
                    ' 6.
                    txtsgcgperc.Text = dtshow.Rows(a)("CGSTPERC").ToString
                    taxablevalue = taxablevalue + Val(dtshow.Rows(a)("BillValue").ToString)
                Next
                ' Only the taxable value is rounded, to 2 places; the tax totals are stored
                ' unrounded and get two decimals only when printed.
                txtbillvall.Text = Math.Round(taxablevalue, 2)
                txttotcgstamt.Text = cgintotamt
                txttotsgstamt.Text = sgintotamt
                txttotigstamt.Text = igintotamt
                txttotdiscamt.Text = discnt
            Else
                MsgBox("Memo Details Not FOund")
            End If
        End If
    End Sub
#Region "Printing"
    ''' <summary>
    ''' Opens the print dialog on Pdcreport so the chosen printer goes into its settings, and on OK
    ''' hands off to Printbill, which shows the preview; nothing is sent to the printer from here
    ''' directly. The grid must already hold rows from btnshow_Click.
    ''' </summary>
    Private Sub BTNPRINT_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If PrintINVGrid.Rows.Count > 0 Then
            Dim pr As New PrintDialog
            pr.Document = Pdcreport
            dlgPreview.Document = Pdcreport
            ' This only lets the dialog offer a page range; PrintPage does not read a range and
            ' draws pages from the first item on.
            pr.AllowSomePages = True
            pr.Document = Pdcreport
            Dim pv As New DialogResult
            pv = pr.ShowDialog()

            If pv = Windows.Forms.DialogResult.OK Then
                Call Printbill(Nothing, e)
            End If
        Else
            MsgBox("Nothing to Print")
        End If
    End Sub

    ''' <summary>
    ''' Runs before each print or preview run and restarts the page counters; the item position
    ''' fields are reset separately at the top of PrintPage through isprinted.
    ''' </summary>
    Private Sub pdcReport_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) _
  Handles Pdcreport.BeginPrint
        PageNumber = 0
        RecordIndex = 0
    End Sub
    ''' <summary>
    ''' Sets a custom 8.5 by 10 inch page (PaperSize takes hundredths of an inch, hence 850 by 1000)
    ''' with 0.30 inch side and 0.25 inch top and bottom margins, then shows the preview maximized
    ''' at 100% zoom. Rendering the preview raises BeginPrint and PrintPage, and printing from the
    ''' preview raises them again.
    ''' </summary>
    Private Sub Printbill(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pdcreport.DefaultPageSettings.PaperSize = New PaperSize("Custom", 850, 1000)
        Pdcreport.DefaultPageSettings.Margins = New Margins(30, 30, 25, 25)
        dlgPreview.FindForm.WindowState = FormWindowState.Maximized
        dlgPreview.PrintPreviewControl.Zoom = 1
        dlgPreview.ShowDialog()
    End Sub
    ''' <summary>
    ''' Draws one page. When the loop body runs, it draws the full header, then up to 15 items, then
    ''' either a continuation footer with HasMorePages True, or the totals, bank details, terms and
    ''' signature with HasMorePages False. With 20 items, page one draws rows 0 to 14 and stops with
    ''' recpointer 15 and recfinished 15; page two draws rows 15 to 19, recfinished reaches 20, and
    ''' the totals follow.
    ''' </summary>
    Private Sub pdcReport_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles Pdcreport.PrintPage
        ' -1 means the previous run reached its totals page, so this call starts a new run and
        ' item positions restart at row 0.
        If isprinted = -1 Then
            recfinished = 0
            recpointer = 0
            sg_cgPerc = ""
        End If
        Dim prfont As Drawing.Font
        Dim prsize As Drawing.SizeF
        Dim cashheading As String

        Dim companyname As String
        Dim a As Integer
        ' x sits 50 units right of the page edge and most positions below are offsets from it;
        ' centerp, used with a center-aligned format, centers a line on the page width.
        Dim x As Integer = e.PageBounds.Left
        Dim y As Integer = e.PageBounds.Top + 10
        Dim centerp As Double = e.PageBounds.Width / 2
        '' Set up the font/stringformats to use
        x = x + 50
        PageNumber = PageNumber + 1
        Dim headfont As New Font("Arial", 10, FontStyle.Regular)
        Dim stringFormatright As New StringFormat
        ' With Far alignment, the x passed to DrawString is the right edge of the text, which
        ' keeps numeric columns aligned on their last digit.
        stringFormatright.Alignment = StringAlignment.Far
        Dim stringFormatcenter As New StringFormat
        norecords = 0
        totalrecords = PrintINVGrid.RowCount
        stringFormatcenter.Alignment = StringAlignment.Center

        ' RecordIndex counts pages in this run, so the body runs while that count differs from the
        ' number of grid rows. Both outcomes of the y test below end in Exit While.
        While RecordIndex <> PrintINVGrid.Rows.Count
            Dim PageTOP As Int32
            PageTOP = y
            y = y + 10
            Dim companyadd As String
            Dim PartyGSTno As String
            Dim partystate As String
            Dim companyemail As String
            ' Buyer details are looked up by party name, with quotes doubled for the SQL literal,
            ' and are re-read on each page the loop draws. The company queries below have no WHERE
            ' clause.
            Dim partyname As String = Replace(cmbpartyid.Text, "'", "''")
            Dim partyaddress As String = db.SelectData("Select PartyAddress from SellerPartyMaster where partyName ='" + partyname + "'")
            Dim partyphone As String = db.SelectData("Select PartyContactNo from SellerPartyMaster where partyName ='" + partyname + "'")
            Dim partygsmno As String = db.SelectData("Select PartyMobileNo from SellerPartyMaster where partyName ='" + partyname + "'")
            PartyGSTno = db.SelectData("Select PartyGSTNo from SellerPartyMaster where partyName ='" + partyname + "'")
            partystate = db.SelectData("Select PartyState from SellerPartyMaster where partyName ='" + partyname + "'")
            Dim partystatecode As String = db.SelectData("Select StateCode from SellerPartyMaster where partyName ='" + partyname + "'")
            companyadd = db.SelectData("select CompanyAddress from CompanyMaster ")
            Dim companyph As String = db.SelectData("select CompanyPh from CompanyMaster ")
            companyemail = db.SelectData("select email from CompanyMaster ")
            Dim companygst As String = db.SelectData("select CompGST from CompanyMaster ")
            Dim companystate As String = db.SelectData("select CompSTATE from CompanyMaster ")
            Dim companystatecode As String = db.SelectData("select CompSTATECODE from CompanyMaster ")
            prfont = New Font("Arial", 10, FontStyle.Bold)
            cashheading = "Original Buyer's Copy / Seller's Copy / Extra Copy"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            ' Right-aligned so the copy label ends at x+735, next to the amount column's right
            ' edge at x+734.
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 735, y, stringFormatright)

            y = y + (prfont.Height + 6)
            Dim tempindex As Integer
            prfont.Dispose()
            prfont = New Font("Arial", 16, FontStyle.Bold)
            cashheading = "TAX INVOICE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Purple, centerp, y, stringFormatcenter)
            y = y + (prfont.Height + 4)
            ' tempindex marks the top of the boxed company and party area; the rectangle drawn
            ' after the party block starts here, and the logo is drawn from this height at the
            ' left.
            tempindex = y
            e.Graphics.DrawImage(pctcomplogo.Image, x, y + 2)
            prfont.Dispose()
            prfont = New Font("Adobe Devanagari", 34, FontStyle.Bold)
            companyname = db.SelectData("Select CompanyName from CompanyMaster")
            cashheading = companyname
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, centerp, y, stringFormatcenter)
            y = y + (prfont.Height + 1)

            prfont.Dispose()
            prfont = New Font("Times New Roman", 12, FontStyle.Bold)
            cashheading = "Manufactured By : All Kinds of Lifting Tackles Electrical & Manual"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, centerp, y, stringFormatcenter)
            y = y + (prfont.Height + 5)

            prfont.Dispose()
            prfont = New Font("Times New Roman", 12, FontStyle.Bold)
            cashheading = companyadd
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, centerp, y, stringFormatcenter)
            y = y + (prfont.Height + 5)

            prfont.Dispose()
            prfont = New Font("Times New Roman", 12, FontStyle.Bold)
            cashheading = "Phone - " & companyph & ", Email : " & companyemail
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, centerp, y, stringFormatcenter)
            y = y + (prfont.Height + 5)
            ' Horizontal rules run from x-35 to 34 units inside the right margin.
            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)

            prfont.Dispose()
            prfont = New Font("Times New Roman", 12, FontStyle.Bold)
            cashheading = "Invoice No. :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            ' In this and the next two rows, the label sits at x-23 and its value at x+80, Date
            ' and its value at x+200 and x+250, and the GSTIN, STATE or CODE label at x+365 with a
            ' colon at x+425 and the value at x+435.
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 23, y)
            cashheading = cmbcashmemoid.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 80, y)
            cashheading = "Date :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 200, y)
            cashheading = dtinvoicedate.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 250, y)

            cashheading = "GSTIN"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = companygst
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            y = y + (prfont.Height + 2)

            cashheading = "Challan No. :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 23, y)
            cashheading = txtchallannumb.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 80, y)
            cashheading = "Date :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 200, y)
            cashheading = dtinvoicedate.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 250, y)

            cashheading = "STATE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = companystate
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            y = y + (prfont.Height + 2)

            cashheading = "Order No. :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 23, y)
            cashheading = txtordernumb.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 80, y)
            cashheading = "Date :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 200, y)
            ' The order date is drawn only when an order number is present; otherwise the Date
            ' label stands alone.
            If txtordernumb.Text <> "" Then
                cashheading = dtorderdate.Text
                prsize = e.Graphics.MeasureString(cashheading, prfont)
                e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 250, y)
            End If

            cashheading = "CODE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = companystatecode
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            y = y + (prfont.Height + 5)
            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)

            cashheading = "Buyer's Name :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 23, y)
            cashheading = cmbpartyid.Text
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 90, y)

            cashheading = "GSTIN"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = PartyGSTno
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            y = y + (prfont.Height + 2)

            cashheading = "Buyer's Add. :"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 23, y)

            prfont.Dispose()
            prfont = New Font("Times New Roman", 10, FontStyle.Bold)
            ' Address and phone are joined with a line break and drawn in the smaller 10 pt font.
            ' y advances only with the STATE and CODE lines beside them, so the address shares
            ' their vertical space.
            cashheading = partyaddress & vbNewLine & "Phone - " & partyphone

            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 90, y)


            prfont.Dispose()
            prfont = New Font("Times New Roman", 12, FontStyle.Bold)
            cashheading = "STATE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = partystate
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            y = y + (prfont.Height + 2)

            cashheading = "CODE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 365, y)
            cashheading = ":"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = partystatecode
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 435, y)
            ' The extra 35 leaves a gap before the item table; startingtableY - 80 below sets the
            ' height of the header box drawn from tempindex.
            y = y + (prfont.Height + 35)

            Dim startingtableY As Int32
            startingtableY = y
            ' DrawRectangle takes a width and a height, so this box spans e.MarginBounds.Right -
            ' 50 units across, starting at x-35.
            e.Graphics.DrawRectangle(Pens.Black, x - 35, tempindex, e.MarginBounds.Right - 50, startingtableY - 80)
            prfont.Dispose()
            prfont = New Font("Times New Roman", 10, FontStyle.Bold)
            ' The column headings take two lines: SL. over No. and HSN/SAC over CODE, with
            ' DESCRIPTION, QTY., RATE and AMOUNT on the second line.
            cashheading = "SL."
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 30, y)
            cashheading = "HSN/SAC"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 410, y)

            y = y + (prfont.Height + 2)
            prfont.Dispose()
            prfont = New Font("Times New Roman", 10, FontStyle.Bold)
            cashheading = "No."
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 30, y)
            cashheading = "DESCRIPTION"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 90, y)
            cashheading = "CODE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 425, y)
            cashheading = "QTY."
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 485, y)
            cashheading = "RATE"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 580, y)
            cashheading = "AMOUNT"
            prsize = e.Graphics.MeasureString(cashheading, prfont)
            e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 675, y)
            y = y + (prfont.Height + 2)
            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)
            ' tempindex now marks the top of the item area, where the vertical column rules start,
            ' and a is the baseline of the first item row.
            tempindex = y
            a = y
            prfont.Dispose()
            prfont = New Font("Arial", 10, FontStyle.Regular)
            ' Both loops draw the same six cells and differ only in their start row. A page stops
            ' when 15 rows are drawn or when recfinished reaches totalrecords; in both cases
            ' recpointer is set to the next row and hasmorerecords to -1.
            If hasmorerecords = -1 Then

                'Item Details Printing Function<
                For i As Integer = recpointer To PrintINVGrid.Rows.Count - 1

                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(0).Value, prfont, Brushes.Black, x - 15, a, stringFormatright)
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(1).Value, prfont, Brushes.Black, x - 5, a)
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(15).Value, prfont, Brushes.Black, x + 470, a, stringFormatright) 'HSNCode
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(4).Value, prfont, Brushes.Black, x + 530, a, stringFormatright) 'Qty
                    ' Rate is shown with three decimals (12.5 as 12.500), and the amount with at
                    ' least two integer digits and two decimals (5.5 as 05.50).
                    e.Graphics.DrawString(Format(Val(PrintINVGrid.Rows(i).Cells(5).Value), "0.000"), prfont, Brushes.Black, x + 625, a, stringFormatright) 'Rate
                    e.Graphics.DrawString(Format(Val(PrintINVGrid.Rows(i).Cells(6).Value), "00.00"), prfont, Brushes.Black, x + 734, a, stringFormatright) 'BillValue
                    a = a + (prfont.Height + 2)
                    norecords = norecords + 1
                    recfinished = recfinished + 1
                    ' With exactly 15 items, this test stops the loop at row 14 with recfinished
                    ' at 15, and the totals branch still runs because recfinished equals
                    ' totalrecords.
                    If norecords >= 15 Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    ElseIf recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    Else
                        hasmorerecords = 0
                    End If
                Next
            Else
                ' Used while hasmorerecords is 0, the state before any page has stopped; this loop
                ' starts at row 0.
                For i As Integer = 0 To PrintINVGrid.Rows.Count - 1
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(0).Value, prfont, Brushes.Black, x - 15, a, stringFormatright)
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(1).Value, prfont, Brushes.Black, x - 5, a)
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(15).Value, prfont, Brushes.Black, x + 470, a, stringFormatright) 'HSNCode
                    e.Graphics.DrawString(PrintINVGrid.Rows(i).Cells(4).Value, prfont, Brushes.Black, x + 530, a, stringFormatright) 'Qty
                    e.Graphics.DrawString(Format(Val(PrintINVGrid.Rows(i).Cells(5).Value), "0.000"), prfont, Brushes.Black, x + 625, a, stringFormatright) 'Rate
                    e.Graphics.DrawString(Format(Val(PrintINVGrid.Rows(i).Cells(6).Value), "00.00"), prfont, Brushes.Black, x + 734, a, stringFormatright) 'BillValue
                    a = a + (prfont.Height + 2)
                    norecords = norecords + 1
                    recfinished = recfinished + 1
                    If norecords >= 15 Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    ElseIf recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    Else
                        hasmorerecords = 0
                    End If
                Next
            End If

            'Item Details Printing Function Ends>
            If y >= 120 Or norecords = totalrecords Then
                If recfinished < totalrecords Then
                    ' Setting isprinted to 0 lets the next call keep recpointer and recfinished,
                    ' and HasMorePages makes the print system call PrintPage again.
                    isprinted = 0
                    e.HasMorePages = True
                    ' The box, the column rules and the Continued..... text sit at fixed offsets
                    ' below the item headings, not below the last item drawn.
                    y = y + 375
                    startingtableY = y
                    e.Graphics.DrawRectangle(Pens.Black, x - 35, tempindex, e.MarginBounds.Right - 50, startingtableY + 165)
                    e.Graphics.DrawLine(Pens.Black, x - 12, tempindex, x - 12, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 400, tempindex, x + 400, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 472, tempindex, x + 472, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 532, tempindex, x + 532, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 628, tempindex, x + 628, y + 68)

                    e.Graphics.DrawString("Continued.....", prfont, Brushes.Black, x + 560, y + 300)
                    Exit While
                Else
                    a = a + (prfont.Height + 5)
                    ' a is reset to y+70 below, so the totals block sits a fixed distance under
                    ' the column headings, whatever the number of items on the page.
                    y = y + 200
                    startingtableY = y
                    a = a + (prfont.Height + 2)
                    Dim Ammtble As Integer
                    a = y + 70
                    ' Ammtble steps down the left column (the amount in words) separately from a,
                    ' which steps down the right-hand totals, so both columns start on the same
                    ' line.
                    Ammtble = a
                    e.Graphics.DrawLine(Pens.Gray, x - 34, a, e.MarginBounds.Right - 36, a)
                    prfont.Dispose()
                    prfont = New Font("Times New Roman", 12, FontStyle.Bold)
                    cashheading = "Total Invoice Amount In Words :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)


                    cashheading = "Taxable Value :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                    cashheading = Format(Val(txtbillvall.Text), "0.00")
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)
                    Ammtble = Ammtble + (prfont.Height + 2)

                    prfont.Dispose()
                    prfont = New Font("Times New Roman", 10, FontStyle.Bold)
                    ' The grand total text from txtorderamt goes to rtoW.RupeesToWord1, and the
                    ' result is wrapped as "Rupees ... Only".
                    cashheading = "Rupees " + rtoW.RupeesToWord1(txtorderamt.Text) + " Only"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, Ammtble)

                    prfont.Dispose()
                    prfont = New Font("Times New Roman", 12, FontStyle.Bold)
                    ' The discount line appears only when the discount is above 0; without it, the
                    ' lines below move up by one line.
                    If Val(txttotdiscamt.Text) > 0 Then
                        a = a + (prfont.Height + 2)
                        cashheading = "Disc. Total :"
                        prsize = e.Graphics.MeasureString(cashheading, prfont)
                        e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                        cashheading = Format(Val(txttotdiscamt.Text), "0.00")
                        prsize = e.Graphics.MeasureString(cashheading, prfont)
                        e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)
                    End If

                    a = a + (prfont.Height + 2)
                    ' Both tax labels use txtsgcgperc, the last item's CGST rate, as their
                    ' percentage.
                    cashheading = "SGST Total (" & txtsgcgperc.Text & "%) :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                    cashheading = Format(Val(txttotsgstamt.Text), "0.00")
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)
                    a = a + (prfont.Height + 2)
                    cashheading = "CGST Total (" & txtsgcgperc.Text & "%) :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                    cashheading = Format(Val(txttotcgstamt.Text), "0.00")
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)

                    a = a + (prfont.Height + 2)
                    cashheading = "IGST Total :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                    cashheading = Format(Val(txttotigstamt.Text), "0.00")
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)

                    a = a + (prfont.Height + 2)
                    cashheading = "Total Invoice Amount :"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 600, a, stringFormatright)
                    cashheading = Format(Val(txtorderamt.Text), "0.00")
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 734, a, stringFormatright)
                    a = a + (prfont.Height + 2)
                    e.Graphics.DrawLine(Pens.Gray, x - 35, a, e.MarginBounds.Right - 34, a)
                    Dim bname As String
                    Dim bacc As String
                    Dim bcode As String
                    Dim bbranch As String
                    ' Each bank field comes from its own unfiltered query on BankDetails.
                    bname = db.SelectData("Select BankName from BankDetails")
                    bacc = db.SelectData("Select Account from BankDetails")
                    bcode = db.SelectData("Select IFSC from BankDetails")
                    bbranch = db.SelectData("Select Branch from BankDetails")

                    prfont.Dispose()
                    prfont = New Font("Times New Roman", 10, FontStyle.Bold)
                    cashheading = "Bank Name"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)

                    cashheading = " : "
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 50, a)
                    cashheading = bname
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 60, a)
                    a = a + (prfont.Height + 2)


                    cashheading = "Bank A/C"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)

                    cashheading = " : "
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 50, a)
                    cashheading = bacc
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 60, a)
                    a = a + (prfont.Height + 2)

                    cashheading = "IFSC Code"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)

                    cashheading = " : "
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 50, a)
                    cashheading = bcode
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 60, a)
                    a = a + (prfont.Height + 2)

                    cashheading = "Branch"
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)

                    cashheading = " : "
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 50, a)
                    cashheading = bbranch
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 60, a)

                    a = a + (prfont.Height + 2)
                    e.Graphics.DrawLine(Pens.Gray, x - 35, a, e.MarginBounds.Right - 34, a)

                    Dim dtTerms As DataTable
                    ' Terms are listed in the order the query returns them, one line per row, each
                    ' as its ConditionID, a period and the term text.
                    dtTerms = cmn.load_datatable("Select ConditionID, Term from TermsConditions")
                    For b As Integer = 0 To dtTerms.Rows.Count - 1
                        a = a + (prfont.Height + 2)
                        cashheading = dtTerms.Rows(b)("ConditionID").ToString & ". " & dtTerms.Rows(b)("Term").ToString
                        prsize = e.Graphics.MeasureString(cashheading, prfont)
                        e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x - 35, a)
                    Next
                    ' Marks the run as finished so that the next PrintPage call, which belongs to
                    ' a later run, restarts at row 0; HasMorePages False ends this run.
                    isprinted = -1
                    e.HasMorePages = False
                    ' On the final page, the outer box height is startingtableY - 35 and the
                    ' column rules stop at y+68, both measured from the item headings, not from
                    ' the last item.
                    e.Graphics.DrawRectangle(Pens.Black, x - 35, tempindex, e.MarginBounds.Right - 50, startingtableY - 35)
                    ' The rule at x+400 sits left of the HSN heading. The rules at x+472, x+532
                    ' and x+628 sit just right of the right-aligned HSN, quantity and rate values,
                    ' which end at x+470, x+530 and x+625. Continuation pages draw these rules
                    ' too, so moving a column means editing both sets and the
                    ' DrawString positions.
                    e.Graphics.DrawLine(Pens.Black, x - 12, tempindex, x - 12, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 400, tempindex, x + 400, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 472, tempindex, x + 472, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 532, tempindex, x + 532, y + 68)
                    e.Graphics.DrawLine(Pens.Black, x + 628, tempindex, x + 628, y + 68)
                    a = a + (prfont.Height + 1)
                    prfont.Dispose()
                    prfont = New Font("Times New Roman", 12, FontStyle.Bold)
                    cashheading = "For : " & companyname
                    prsize = e.Graphics.MeasureString(cashheading, prfont)
                    ' The signature line goes one line under the last term, at x+470.
                    e.Graphics.DrawString(cashheading, prfont, Brushes.Black, x + 470, a)
                    Exit While
                End If

            End If
        End While
        ' prfont is replaced many times above, each time after the previous font is disposed, so
        ' only the last one is left to dispose here.
        If prfont IsNot Nothing Then prfont.Dispose()
        headfont.Dispose()
        ' RecordIndex counts calls in this run, and the page loop compares it with the grid's row
        ' count on the next call.
        RecordIndex += 1
    End Sub
#End Region
#End Region
End Class
