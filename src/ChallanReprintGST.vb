''' <summary>
''' Lets the user pick a stored challan memo number, loads its header fields and item lines from the
''' database into the form, and prints them as a tax-invoice layout through a print dialog and print
''' preview. Reset, which also runs on load, clears the form, rebinds the two combos and shrinks the
''' logo. The pull button fills the controls and the PrintINVGrid rows. The print button picks a
''' printer and opens the preview, which raises BeginPrint and then PrintPage once per page.
''' PrintPage takes everything it prints from the form's controls and grid plus fresh database
''' lookups, and keeps its paging state in class fields so rows carry across pages and are reset
''' once a run has printed its footer; flags use -1 for true and 0 for false.
''' </summary>
Public Class ChallanReprintGST
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer '-1 true, 0 false
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0
    Dim REPName As String = "" 'Holds the name of selected combo
    Dim PageNumber As Integer 'Page number variable
    Dim RecordIndex As Integer 'Index from what record to print next page
    Dim billmnid As Double
    ''' <summary>
    ''' Set to -1 whenever a page's row loop ends, so from the second page onward, and in later
    ''' runs, rows resume from recpointer instead of row 0.
    ''' </summary>
    Dim hasmorerecords As Integer = 0
    Dim totalsqft As Double = 0.0
    Dim totrollqty As Double = 0.0
    Dim totlitreqty As Double = 0.0
    Dim totpcsqty As Double = 0.0
    Dim totitmstotal As Double = 0.0
    Dim sgsttot As Double = 0.0
    Dim cgsttot As Double = 0.0
    Dim sg_cgPerc As String = ""
    ''' <summary>
    ''' Becomes -1 once a run has drawn its footer, and 0 on each continued page; the next PrintPage
    ''' call checks it to decide whether to clear the row counters.
    ''' </summary>
    Dim isprinted As Integer = 0
    ''' <summary>
    ''' Grid index of the next row to print when the following page starts.
    ''' </summary>
    Dim recpointer As Integer = 0
    ''' <summary>
    ''' Rows printed so far in the current run, across all pages; compared with totalrecords to
    ''' decide whether another page is needed.
    ''' </summary>
    Dim recfinished As Integer = 0
    Dim norecords As Integer = 0 '  Used to hold the current number of records printed
    Dim totalrecords As Integer = 0 ' Used to hold grand total of records

    Private _PassedCompText As String
    ''' <summary>
    ''' Adds the &amp;H200 bit to the class style the window is created with, so it takes effect
    ''' when the form's handle is made.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Setting it also shows the value in txtofficeid, which btnclose_Click hands back to MainFrm.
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

    Private _passedText As String

    ''' <summary>
    ''' Setting it also shows the value in txtUsrId, which btnclose_Click hands back to MainFrm.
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
    ''' Runs the reset handler so the combos are bound and the form is blank before the user picks a
    ''' challan.
    ''' </summary>
    Private Sub ChallanReprintGST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnreset_Click(Nothing, e)
        cmbchallnid.Focus()
    End Sub


    ''' <summary>
    ''' Clears the grid and both group boxes and locks the party combo, so the party is only set by
    ''' pulling a challan; then rebinds the combos and replaces the logo with a 60 by 60 thumbnail.
    ''' </summary>
    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click

        PrintINVGrid.Rows.Clear()
        cmbpartyid.Enabled = False
        cmbchallnid.Enabled = True

        cmn.Blank(GroupBox3)
        cmn.Blank(GroupBox2)

        loadcombo()
        ' The thumbnail is made from a copy of the current image; the copy and the old image are
        ' both disposed once the picture box holds the new one.
        Dim oldlogo As Image = Me.pctcomplogo.Image
        Dim newbmp As New Bitmap(oldlogo)
        Me.pctcomplogo.Image = newbmp.GetThumbnailImage(60, 60, Nothing, IntPtr.Zero)
        newbmp.Dispose()
        oldlogo.Dispose()
    End Sub


    ''' <summary>
    ''' Closes this form first, then passes the user and office values back through MainFrm's
    ''' properties and shows it.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub


    ''' <summary>
    ''' Challan numbers are listed in descending ChallanMemoNumb order; if none exist, the combo
    ''' keeps whatever source it had. The party combo is always rebound and its text cleared, so no
    ''' party looks selected.
    ''' </summary>
    Private Sub loadcombo()
        Dim sqlcmd As String
        Dim dt As DataTable

        sqlcmd = "Select Distinct ChallanMemoNumb from ChallanTableMain order by ChallanMemoNumb Desc"
        dt = cmn.load_datatable(sqlcmd)
        If dt.Rows.Count > 0 Then
            cmbchallnid.DataSource = dt
            cmbchallnid.DisplayMember = "ChallanMemoNumb"
            cmbchallnid.ValueMember = "ChallanMemoNumb"
        End If

        Dim dt2 As DataTable
        dt2 = cmn.load_datatable("Select SellerPartyID, PartyName from SellerPartyMaster order by PartyName")
        cmbpartyid.DataSource = dt2
        cmbpartyid.DisplayMember = "PartyName"
        cmbpartyid.ValueMember = "SellerPartyID"
        cmbpartyid.Text = ""
    End Sub


    ''' <summary>
    ''' Returns 0 when a memo number is present and -1, after a message, when the combo text is
    ''' empty; btnpull_Click goes on only when it returns 0.
    ''' </summary>
    Private Function verify()
        Dim ret As Integer = 0
        If cmbchallnid.Text = "" Then
            MsgBox("Memo Number Cannot be Blank")
            ret = -1
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Loads one challan: the header fields come from the first row of the joined result, and each
    ''' returned row becomes one grid line. When nothing matches, the form is left as it was.
    ''' </summary>
    Private Sub btnpull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpull.Click
        If cmbchallnid.Text <> "" Then
            If verify() = 0 Then
                Dim sqlcmd As String
                Dim dt As DataTable
                ' The query formats the dates as dd/MM/yyyy text, so they are assigned to the
                ' controls as strings below.
                sqlcmd = " SELECT ChallanMemoNumb, format(ChallanMemoDate,""dd/MM/yyyy"") as ChallanMemoDate1, SellerPartyID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity,"
                sqlcmd = sqlcmd & " OrderNo, Format(OrderDate,""dd/MM/yyyy"") as OrderDate1, DespatchedThru, "
                sqlcmd = sqlcmd & " Format(DespatchedOn,""dd/MM/yyyy"") as DespatchedOn1, DriverName, Disclaimer, WarrantyClause"
                sqlcmd = sqlcmd & " FROM (ChallanTableMain INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID)"
                sqlcmd = sqlcmd & " INNER JOIN ChallanTableConsignorDetails ON ChallanTableMain.ChallanID = ChallanTableConsignorDetails.ChallanID"
                ' The selected value is quoted, with any single quote doubled, so that a quote in
                ' the number stays inside the SQL string literal.
                sqlcmd = sqlcmd & " where ChallanMemoNumb='" & Replace(CStr(cmbchallnid.SelectedValue), "'", "''") & "'"

                dt = cmn.load_datatable(sqlcmd)

                If dt.Rows.Count() > 0 Then

                    PrintINVGrid.Rows.Clear()
                    ' Both combos stay locked after a pull; only Reset unlocks the challan combo.
                    cmbchallnid.Enabled = False
                    cmbpartyid.Enabled = False


                    dtinvoicedate.Text = dt.Rows(0)("ChallanMemoDate1").ToString
                    cmbpartyid.SelectedValue = dt.Rows(0)("SellerPartyID").ToString
                    ' PrintPage later looks up the party's address, phone, GSTIN and state by
                    ' matching this Text against partyName, so it must hold the exact PartyName.
                    cmbpartyid.Text = db.getPartyName(CInt(dt.Rows(0)("SellerPartyID").ToString), 1)

                    txtorderno.Text = dt.Rows(0)("OrderNo").ToString
                    dtorderdate.Text = dt.Rows(0)("OrderDate1").ToString
                    txtdespatchedthru.Text = dt.Rows(0)("DespatchedThru").ToString
                    dtdespatcheddate.Text = dt.Rows(0)("DespatchedOn1").ToString
                    txtdrivername.Text = dt.Rows(0)("DriverName").ToString
                    txtdisclaimer.Text = dt.Rows(0)("Disclaimer").ToString
                    txtwarranty.Text = dt.Rows(0)("WarrantyClause").ToString

                    ' slno is kept as text and bumped through CDbl, giving 1, 2, 3 and so on as
                    ' row numbers.
                    Dim slno As String = 0
                    Dim totalqty As Double = 0
                    Dim lineamt As Double = 0
                    Dim Freight As Double = 0
                    Dim Handling As Double = 0
                    Dim disc As Double = 0
                    Dim sgst As Double = 0
                    For i = 0 To dt.Rows.Count - 1
                        slno = CDbl(slno) + 1
                        ' Only cells 0, 1 and 4 are filled: serial, description and quantity.
                        ' PrintPage reads exactly those three cells.
                        Dim row(20) As String
                        row(0) = slno
                        ' The description joins the product and item names from the db lookups
                        ' with a space, using the row's group, company, product and item IDs.
                        row(1) = db.getProduct(CInt(dt.Rows(i)("GroupID").ToString), CInt(dt.Rows(i)("ProductCompanyID").ToString), CInt(dt.Rows(i)("ProductID").ToString)) & " " & db.getItem(CInt(dt.Rows(i)("GroupID").ToString), CInt(dt.Rows(i)("ProductCompanyID").ToString), CInt(dt.Rows(i)("ProductID").ToString), CInt(dt.Rows(i)("ProductItemID").ToString))
                        row(4) = dt.Rows(i)("Quantity").ToString
                        PrintINVGrid.Rows.Add(row)

                    Next
                End If
            End If
        Else
            MsgBox("Memo Number Cannot be Blank")
        End If
    End Sub

    ''' <summary>
    ''' Choosing a printer here only configures Pdcreport. Nothing is rendered until the user
    ''' confirms with OK and Printbill opens the preview.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim prdReport As New PrintDialog
        prdReport.Document = Pdcreport
        dlgPreview.Document = Pdcreport
        prdReport.AllowSomePages = True
        prdReport.Document = Pdcreport

        Dim result As DialogResult = prdReport.ShowDialog()
        If result = DialogResult.OK Then

            Printbill(Nothing, e)

        End If
    End Sub
    ''' <summary>
    ''' Runs at the start of each render of Pdcreport. The row counters are not reset here; that
    ''' happens at the top of PrintPage, driven by isprinted.
    ''' </summary>
    Private Sub pdcReport_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        PageNumber = 0
        RecordIndex = 0 'Reset record index this will be incremented by 1 on every call to print page

    End Sub

    ''' <summary>
    ''' Sets an 850 by 1000 custom paper size in hundredths of an inch, so 8.5 by 10 inches, with
    ''' margins of 30 left and right and 25 top and bottom. It then shows the preview at 100% zoom,
    ''' and showing it raises BeginPrint and PrintPage.
    ''' </summary>
    Private Sub Printbill(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Pdcreport.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("Custom", 850, 1000)
        Pdcreport.DefaultPageSettings.Margins = New Printing.Margins(30, 30, 25, 25)
        dlgPreview.FindForm.WindowState = FormWindowState.Maximized
        dlgPreview.PrintPreviewControl.Zoom = 1
        dlgPreview.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws one page: the full header on every page, then up to 15 grid rows, then either a
    ''' continuation frame with HasMorePages set or, on the last page, the order, despatch, bank and
    ''' terms footer. Example with 20 rows: page one prints rows 0 to 14, leaves recpointer and
    ''' recfinished at 15, and asks for another page. Page two prints rows 15 to 19, recfinished
    ''' reaches 20, and the footer is drawn. With exactly 15 rows the footer lands on page one,
    ''' because recfinished already equals totalrecords.
    ''' </summary>
    Private Sub pdcReport_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        ' -1 means the previous run finished, so its counters are cleared before this page draws.
        If (isprinted = -1) Then
            recfinished = 0
            recpointer = 0
            sg_cgPerc = ""
        End If
        Dim f As Font
        Dim sizeOfString As SizeF
        Dim myText As String
        Dim rightalign As StringFormat
        Dim centeralign As StringFormat
        Dim x As Integer
        Dim center As Double
        Dim y As Integer
        Dim partyaddress As String
        Dim compemail As String
        Dim compname As String
        Dim compmobile As String
        Dim compaddress As String
        Dim compGST As String
        Dim compSTATE As String
        Dim compSTATECODE As String
        Dim partyGST As String
        Dim partySTATE As String
        Dim partySTATECODE As String
        Dim YofEnd As Integer
        Dim partyphone As String
        Dim StartX As Integer
        Dim Starty As Integer
        Dim Starty1 As Integer

        ' x is the left content edge, 50 units in from the page edge; most text is placed at fixed
        ' offsets from it, and center is the page's horizontal middle for centered lines.
        x = e.PageBounds.Left
        y = e.PageBounds.Top + 10
        center = e.PageBounds.Width / 2
        x = x + 50

        PageNumber = PageNumber + 1
        f = New Font("Arial", 10, FontStyle.Regular)
        rightalign = New StringFormat
        rightalign.Alignment = StringAlignment.Far
        centeralign = New StringFormat
        norecords = 0
        ' Read on every page; recfinished is compared with it to tell when the last row has been
        ' printed.
        totalrecords = PrintINVGrid.RowCount ' Get count of records from grid used in the case of multipage
        centeralign.Alignment = StringAlignment.Center

        ' RecordIndex rises by one per page, so this loop is entered while fewer pages than grid
        ' rows have been drawn. Each pass ends with Exit While, so the body runs at most once per
        ' page. When the grid has no rows, the loop is skipped and the run is a single blank page.
        While RecordIndex <> PrintINVGrid.Rows.Count
            StartX = y
            y = y + 10

            ' Party details are matched by the name shown in cmbpartyid, one query per field with
            ' quotes doubled, and are read again on every page.
            partyaddress = db.SelectData("Select PartyAddress from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
            partyphone = db.SelectData("Select PartyContactNo from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
            compmobile = db.SelectData("Select PartyMobileNo from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
            partyGST = db.SelectData("Select PartyGSTNo from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
            partySTATE = db.SelectData("Select PartyState from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")
            partySTATECODE = db.SelectData("Select StateCode from SellerPartyMaster where partyName ='" & Replace(cmbpartyid.Text, "'", "''") & "'")

            compaddress = db.SelectData("select CompanyAddress from CompanyMaster ")
            ' compmobile is assigned again here, so the company phone is what gets printed.
            compmobile = db.SelectData("select CompanyPh from CompanyMaster ")
            compemail = db.SelectData("select email from CompanyMaster ")

            compGST = db.SelectData("select CompGST from CompanyMaster ")
            compSTATE = db.SelectData("select CompSTATE from CompanyMaster ")
            compSTATECODE = db.SelectData("select CompSTATECODE from CompanyMaster ")
            f = New Font("Arial", 10, FontStyle.Bold)
            myText = "Original Buyer's Copy / Seller's Copy / Extra Copy"
            sizeOfString = e.Graphics.MeasureString(myText, f)

            ' Right-aligned, so x + 735 is where the text ends, not where it starts.
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 735, y, rightalign)
            y = y + f.Height + 6

            f = New Font("Arial", 16, FontStyle.Bold)
            myText = "TAX INVOICE"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Purple, center, y, centeralign)
            y = y + f.Height + 4
            ' Starty marks the top of the frame drawn later around the company and buyer blocks.
            Starty = y
            e.Graphics.DrawImage(Me.pctcomplogo.Image, x, y + 2)
            f = New Font("Adobe Devanagari", 34, FontStyle.Bold)
            compname = db.SelectData("Select CompanyName from CompanyMaster")
            myText = compname
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, center, y, centeralign)
            y = y + f.Height + 1

            f = New Font("Times New Roman", 12, FontStyle.Bold)
            myText = "Manufactured By : All Kinds of Lifting Tackles Electrical & Manual"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, center, y, centeralign)
            y = y + f.Height + 5

            f = New Font("Times New Roman", 12, FontStyle.Bold)
            myText = compaddress
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, center, y, centeralign)
            y = y + f.Height + 5

            f = New Font("Times New Roman", 12, FontStyle.Bold)
            myText = "Phone - " + compmobile + ", Email : " + compemail
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, center, y, centeralign)
            y = y + f.Height + 5

            ' Gray rules run from x - 35 to 34 units short of the right margin edge.
            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)

            f = New Font("Times New Roman", 12, FontStyle.Bold)
            myText = "Challan No. :"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x - 23, y)
            myText = cmbchallnid.Text
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 80, y)

            myText = "Date :"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 220, y)
            myText = dtinvoicedate.Text
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 270, y)

            ' The label, colon and value columns at x + 390, 450 and 460 are shared by every
            ' GSTIN, STATE and CODE line below, for both seller and buyer.
            myText = "GSTIN"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = compGST
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)

            y = y + f.Height + 2
            myText = "STATE"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = compSTATE
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)

            y = y + f.Height + 2
            myText = "CODE"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = compSTATECODE
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)

            y = y + f.Height + 5

            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)

            myText = "Buyer's Name :"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x - 23, y)
            myText = cmbpartyid.Text
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, y)
            myText = "GSTIN"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = partyGST
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)

            y = y + f.Height + 2
            myText = "Buyer's Add. :"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x - 23, y)
            ' Address and phone are drawn as one two-line string in a smaller font. y then moves
            ' down by only one 12-point line, so the STATE and CODE lines at the right sit beside
            ' the address lines.
            f = New Font("Times New Roman", 10, FontStyle.Bold)
            myText = partyaddress + vbCrLf + "Phone - " + partyphone
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, y)

            f = New Font("Times New Roman", 12, FontStyle.Bold)
            myText = "STATE"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = partySTATE
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)

            y = y + f.Height + 2
            myText = "CODE"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 390, y)
            myText = ":"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 450, y)
            myText = partySTATECODE
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 460, y)
            ' The extra 35 leaves room under the buyer block for the rest of the address before
            ' the table starts.
            y = y + f.Height + 35

            YofEnd = y
            ' Frames the header block from Starty, using YofEnd - 80 as its height.
            e.Graphics.DrawRectangle(Pens.Black, x - 35, Starty, e.MarginBounds.Right - 50, (YofEnd - 80))

            ' Column headings take two lines, SL. above No.; the other headings line up with No.
            f = New Font("Times New Roman", 10, FontStyle.Bold)
            myText = "SL."
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x - 30, y)

            y = y + f.Height + 2
            f = New Font("Times New Roman", 10, FontStyle.Bold)
            myText = "No."
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x - 30, y)

            myText = "DESCRIPTION"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, y)

            myText = "QUANTITY"
            sizeOfString = e.Graphics.MeasureString(myText, f)
            e.Graphics.DrawString(myText, f, Brushes.Black, x + 660, y)

            y = y + f.Height + 2
            e.Graphics.DrawLine(Pens.Gray, x - 35, y, e.MarginBounds.Right - 34, y)

            ' From here Starty is the top of the item table and StartX the running y for rows; y
            ' stays at the heading rule for the footer layout.
            Starty = y
            StartX = y
            f = New Font("Arial", 10, FontStyle.Regular)
            ' Later pages resume at recpointer; the very first page of the first run takes the
            ' other branch and starts at row 0.
            If (hasmorerecords = -1) Then
                For i = recpointer To (PrintINVGrid.Rows.Count - 1)
                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(0).Value, f, Brushes.Black, x - 15, StartX, rightalign)
                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(1).Value, f, Brushes.Black, x - 5, StartX)


                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(4).Value, f, Brushes.Black, x + 700, StartX, rightalign)

                    ' Each row advances by the font height plus 2.
                    StartX = StartX + f.Height + 2
                    norecords = norecords + 1 ' Increment number of records printed
                    recfinished = recfinished + 1

                    ' A page ends after 15 rows, or when the run's total row count is reached;
                    ' either way, recpointer is left on the next unprinted row.
                    If (norecords >= 15) Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    ElseIf (recfinished >= totalrecords) Then
                        hasmorerecords = -1 'as no more records
                        recpointer = i + 1
                        Exit For
                    End If
                    ' Cleared after a row that did not end the page; the loop still goes on from
                    ' i, and the value only matters once the page ends.
                    hasmorerecords = 0
                Next

            Else
                ' Same row drawing and page-break rules as above, starting from row 0.
                For i = 0 To (PrintINVGrid.Rows.Count - 1)
                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(0).Value, f, Brushes.Black, x - 15, StartX, rightalign)
                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(1).Value, f, Brushes.Black, x - 5, StartX)
                    e.Graphics.DrawString(PrintINVGrid.Rows.Item(i).Cells(4).Value, f, Brushes.Black, x + 700, StartX, rightalign)

                    StartX = StartX + f.Height + 2
                    norecords = norecords + 1 ' Increment number of records printed
                    recfinished = recfinished + 1
                    If (norecords >= 15) Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    ElseIf (recfinished >= totalrecords) Then
                        hasmorerecords = -1 'as no more records
                        recpointer = i + 1
                        Exit For
                    End If
                    hasmorerecords = 0
                Next

            End If

            'Print the details once after all the records in window are printed.
            If (y >= 120) Or (norecords = totalrecords) Then
                ' The header has already moved y well past 120, so the surrounding test holds on
                ' every page and this check alone chooses between a continued page and the footer.
                ' If rows remain, it draws a tall frame with column lines, writes Continued.....
                ' near its foot and asks for another page, and isprinted goes to 0 so the counters
                ' carry over.
                If recfinished < totalrecords Then
                    isprinted = 0
                    e.HasMorePages = True
                    ' The continuation frame uses fixed offsets from the heading rule (375 down,
                    ' height YofEnd + 165, note 300 down), whatever number of rows was drawn.
                    y = y + 375
                    YofEnd = y
                    e.Graphics.DrawRectangle(Pens.Black, x - 35, Starty, e.MarginBounds.Right - 50, (YofEnd + 165))
                    e.Graphics.DrawLine(Pens.Black, x - 12, Starty, x - 12, (y + 68))
                    e.Graphics.DrawLine(Pens.Black, x + 260, Starty, x + 260, (y + 68))
                    e.Graphics.DrawLine(Pens.Black, x + 666, Starty, x + 666, (y + 68))

                    e.Graphics.DrawString("Continued.....", f, Brushes.Black, (x + 560), (y + 300))
                    Exit While
                End If

                ' Last page: the footer starts a little below the last printed row.
                StartX = StartX + f.Height + 5
                e.Graphics.DrawLine(Pens.Gray, x - 34, StartX, e.MarginBounds.Right - 36, StartX)

                f = New Font("Times New Roman", 10, FontStyle.Bold)
                myText = "Order No : " + txtorderno.Text
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, StartX)
                StartX = StartX + f.Height + 2

                ' Order Date is printed only when there is an order number; Desp. Date follows the
                ' same rule with Desp. Thru.
                If txtorderno.Text <> "" Then
                    myText = "Order Date : " + dtorderdate.Text
                    sizeOfString = e.Graphics.MeasureString(myText, f)
                    e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, StartX)
                    StartX = StartX + f.Height + 2
                End If

                myText = "Desp. Thru : " + txtdespatchedthru.Text
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, StartX)
                StartX = StartX + f.Height + 2

                If txtdespatchedthru.Text <> "" Then
                    myText = "Desp. Date : " + dtdespatcheddate.Text
                    sizeOfString = e.Graphics.MeasureString(myText, f)
                    e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, StartX)
                    StartX = StartX + f.Height + 2
                End If


                myText = "Driver Name : " + txtdrivername.Text
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 90, StartX)


                ' The bank block sits at least y + 270 from the column headings, and lower when
                ' the rows and order lines reach past that point.
                y = Math.Max(y + 200, StartX + f.Height + 2 - 70)
                ' YofEnd keeps this y so the table frame drawn after the terms can be sized from
                ' it.
                YofEnd = y

                StartX = StartX + f.Height + 2

                ' The bank block starts 70 below that y, under two gray rules that enclose an
                ' empty band one 12-point line high.
                StartX = y + 70
                Starty1 = StartX
                e.Graphics.DrawLine(Pens.Gray, x - 34, StartX, e.MarginBounds.Right - 36, StartX)
                f = New Font("Times New Roman", 12, FontStyle.Bold)
                StartX = StartX + f.Height + 2
                e.Graphics.DrawLine(Pens.Gray, x - 35, StartX, e.MarginBounds.Right - 34, StartX)

                Dim bankaccount As String
                Dim bankname As String
                Dim ifsccode As String
                Dim branch As String

                ' Each bank field is read by a separate query on BankDetails, with no filter.
                bankname = db.SelectData("Select BankName from BankDetails")
                bankaccount = db.SelectData("Select Account from BankDetails")
                ifsccode = db.SelectData("Select IFSC from BankDetails")
                branch = db.SelectData("Select Branch from BankDetails")

                f = New Font("Times New Roman", 10, FontStyle.Bold)
                myText = "Bank Name"
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x - 35, StartX)
                myText = " : "
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 50, StartX)
                myText = bankname
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 60, StartX)
                StartX = StartX + f.Height + 2

                myText = "Bank A/C"
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x - 35, StartX)
                myText = " : "
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 50, StartX)
                myText = bankaccount
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 60, StartX)

                StartX = StartX + f.Height + 2
                myText = "IFSC Code"
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x - 35, StartX)
                myText = " : "
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 50, StartX)
                myText = ifsccode
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 60, StartX)

                StartX = StartX + f.Height + 2

                myText = "Branch"
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x - 35, StartX)
                myText = " : "
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 50, StartX)
                myText = branch
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 60, StartX)

                StartX = StartX + f.Height + 2
                e.Graphics.DrawLine(Pens.Gray, x - 35, StartX, e.MarginBounds.Right - 34, StartX)

                ' Terms print one per line as the ConditionID, a dot and the Term, in whatever
                ' order the query returns them, since it has no ORDER BY.
                Dim conditions As DataTable
                conditions = cmn.load_datatable("Select ConditionID, Term from TermsConditions")
                For i = 0 To conditions.Rows.Count - 1
                    StartX = StartX + f.Height + 2
                    myText = conditions.Rows(i)("ConditionID").ToString + ". " + conditions.Rows(i)("Term").ToString
                    sizeOfString = e.Graphics.MeasureString(myText, f)
                    e.Graphics.DrawString(myText, f, Brushes.Black, x - 35, StartX)
                Next
                ' Marks the run finished so the next render resets the counters, and asks for no
                ' further pages.
                isprinted = -1
                e.HasMorePages = False

                ' The table frame and its two column lines at x - 12 and x + 628 are drawn after
                ' the terms, but they use YofEnd and y from before the bank block.
                e.Graphics.DrawRectangle(Pens.Black, x - 35, Starty, e.MarginBounds.Right - 50, (YofEnd - 35))
                e.Graphics.DrawLine(Pens.Black, x - 12, Starty, x - 12, (y + 68))
                e.Graphics.DrawLine(Pens.Black, x + 628, Starty, x + 628, (y + 68))
                StartX = StartX + f.Height + 1

                f = New Font("Times New Roman", 12, FontStyle.Bold)
                ' Signature caption placed just below the last term.
                myText = "For : " + compname
                sizeOfString = e.Graphics.MeasureString(myText, f)
                e.Graphics.DrawString(myText, f, Brushes.Black, x + 470, StartX)

                Exit While


            End If
        End While
        ' Advances the page count that the While condition checks on the next call.
        RecordIndex = RecordIndex + 1
    End Sub

End Class
