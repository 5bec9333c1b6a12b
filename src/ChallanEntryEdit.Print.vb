' Prints a challan from the form for a PrintDocument's PrintPage event, drawing one page per call.
' Each page has a header built from form controls and CompanyMaster and SellerPartyMaster lookups,
' then up to 31 item rows from PrintSalegrid. The last page of each copy also gets a footer with
' the VAT, CST, PAN and TIN numbers and the disclaimer. Class-level counters carry the state
' between calls: recpointer and recfinished mark where the rows resume, fpage tracks which copy is
' being drawn, and isprinted tells the next call whether to start a fresh job. The item list is
' printed twice, first headed ORIGINAL and then DUPLICATE, by asking for more pages through
' HasMorePages. Every font change goes through SwapFont, which disposes the font it replaces.
Imports System.Drawing.Printing
Partial Public Class ChallanEntryEdit
    Inherits System.Windows.Forms.Form

    'Page Setup

    Private Sub pdcReport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        ' isprinted is -1 when the next call starts a new job. It is set at the end of a copy's
        ' last page and again after the duplicate. The reset then rewinds the row counters and
        ' marks the page about to be drawn as the first page of the original.
        If isprinted = -1 Then
            recfinished = 0
            recpointer = 0
            totalamt = 0
            taxlabel = 0
            fpage = "O"
        End If

        ' printfont starts as Nothing, so the first SwapFont call has nothing to dispose. From
        ' then on it always holds the single live font for this page.
        Dim printfont, CalibriFont, boldfont As System.Drawing.Font
        Dim crd As Rectangle = e.PageBounds
        Dim mlang As Single

        Dim xpos, ypos, xp, yp, wpos As Integer
        Dim w As SizeF
        Dim mdate As String

        ' The left edge sits 50 units in from the page bounds. mlang starts as half the page
        ' width, which is the x point that centered headings are aligned on.
        xpos = crd.Left
        ypos = crd.Top + 10
        mlang = crd.Width / 2
        xpos = xpos + 50
        PageNumber = PageNumber + 1

        CalibriFont = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim rightalign As New StringFormat
        rightalign.Alignment = StringAlignment.Far
        Dim centeralign As New StringFormat

        ' norecords counts the rows drawn on this page only and is zeroed on every call.
        ' totalrecords is read again from the grid on each page.
        norecords = 0
        totalrecords = PrintSalegrid.RowCount
        centeralign.Alignment = StringAlignment.Center

        ' Every path through the body ends in Exit Do, so at most one page is drawn per call.
        ' RecordIndex advances by one per page, not per row; the body is skipped only when the
        ' grid has no rows.
        Do Until PrintSalegrid.Rows.Count = 0
            'Print Here
            yp = ypos
            ypos = ypos + 8
            printfont = SwapFont(printfont, "Arial", 12, FontStyle.Bold)
            mdate = "CHALLAN"
            w = e.Graphics.MeasureString(mdate, printfont)

            ' With centeralign, a string drawn at a point is centered on that x, so the title sits
            ' in the middle of the page.
            e.Graphics.DrawString(mdate, printfont, Brushes.Purple, mlang, ypos, centeralign)
            ypos = ypos + printfont.Height + 1
            ' fpage steps from O to D on the original and then to E on the duplicate. A continued
            ' page of the original, drawn while it is "D" with rows already printed, is also headed
            ' ORIGINAL.
            If fpage = "O" Or (fpage = "D" And recfinished > 0) Then
                mdate = "ORIGINAL"
                fpage = "D"
            Else
                mdate = "DUPLICATE"
                fpage = "E"
            End If
            w = e.Graphics.MeasureString(mdate, printfont)

            ' The copy label goes on the row below the title, near the right edge.
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 600, ypos)
            ypos = ypos + printfont.Height + 4

            yp = ypos
            Dim invDate, invNo, mCST, orderno, companyaddress, despthru, partyphone, mpartyaddress, companyphone, partymobile, companytinno, mpanno, companyvatno, mcompanyname As String
            Dim line1, line2, line3 As String
            Dim mlength, wlenght, clenght As Integer
            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)

            mdate = "Memo No. :"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 20, ypos)
            ' The memo number is the text of the challan combo box, drawn underlined at 12 points
            ' beside its label.
            mdate = cmbchallanid.Text  'Invoiceid
            printfont = SwapFont(printfont, "Times New Roman", 12, FontStyle.Underline)
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 120, ypos)

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)

            mdate = "Dated :"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 500, ypos)
            mdate = dtsaledate.Text   'invoicedate
            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Underline)
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 560, ypos)

            ypos = ypos + printfont.Height + 10

            ' The party's address, phone and mobile come from three lookups keyed on the party
            ' name. Apostrophes in the name are doubled so the name stays inside the quoted SQL
            ' literal.
            mpartyaddress = db.SelectData("Select PartyAddress from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")
            partyphone = db.SelectData("Select PartyContactNo from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")
            partymobile = db.SelectData("Select PartyMobileNo from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")

            ' The company rows are keyed on Val of the office id text. Val reads only the leading
            ' number, so empty or non-numeric text gives 0 and "12abc" gives 12.
            companyaddress = db.SelectData("select CompanyAddress from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            companyphone = db.SelectData("select CompanyPh from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            companyvatno = db.SelectData("select CompVAT from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            mCST = db.SelectData("select CompCST from CompanyMaster where Companyid=" & Val(txtofficeid.Text))
            mpanno = db.SelectData("select CompPAN from CompanyMaster where Companyid=" & Val(txtofficeid.Text))
            companytinno = db.SelectData("select CompTIN from CompanyMaster where Companyid=" & Val(txtofficeid.Text))

            printfont = SwapFont(printfont, "Elephant", 12, FontStyle.Bold)
            mcompanyname = db.SelectData("Select CompanyName from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            mdate = mcompanyname
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Purple, mlang, ypos, centeralign)
            ypos = ypos + printfont.Height + 2

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
            ' The address and phone are joined with a line break and centered as one block under
            ' the company name.
            mdate = companyaddress + vbCrLf + "Phone - " + companyphone
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Purple, mlang, ypos, centeralign)
            ypos = ypos + printfont.Height + 15

            If Not txtorderno.Text = "" Then

                ' The rule above the order row is drawn only when an order number exists. With no
                ' order number, the row can still show the despatch details.
                e.Graphics.DrawLine(Pens.Gray, xpos - 35, ypos, e.MarginBounds.Right - 34, ypos)

                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
                mdate = "Order No. "
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 15, ypos)
                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                mdate = txtorderno.Text
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 55, ypos)
                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
                mdate = "Order Dt. "
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 180, ypos)
                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                mdate = dtorderdate.Text
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 240, ypos)

            End If

            If Not txtdespatchedthru.Text = "" Then

                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
                mdate = "Desp Thru. "
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 320, ypos)
                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                mdate = txtdespatchedthru.Text + "   Dated : " + dtdespatcheddate.Text
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 400, ypos)

            End If

            ' This advance happens whether or not the order and despatch fields printed, so that
            ' row always takes up one line of height.
            ypos = ypos + printfont.Height + 3

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
            mdate = "Driver Name "
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 15, ypos)
            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
            mdate = txtdrivername.Text
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 80, ypos)
            ypos = ypos + printfont.Height + 3

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)
            mdate = "Warranty : "
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 15, ypos)

            line1 = ""
            line2 = ""
            line3 = ""
            ' The warranty text is cut into at most three printed lines: 106 characters, 106
            ' characters, and whatever remains, which may be longer than 106. A 250-character text
            ' gives 106, 106 and 38; a 150-character text gives 106 and 44; 106 or fewer stays on
            ' one line, held in line1, line2 and line3.
            wlenght = txtwarranty.Text.Length
            If wlenght > 106 Then
                line1 = txtwarranty.Text.Substring(0, 106)
                clenght = 0
                clenght = wlenght - line1.Length

                If clenght > 106 Then
                    line2 = txtwarranty.Text.Substring(106, 106)
                    clenght = wlenght - (line1.Length + line2.Length)
                    If clenght > 0 Then
                        line3 = txtwarranty.Text.Substring(line1.Length + line2.Length, clenght)
                    End If
                Else
                    line2 = txtwarranty.Text.Substring(106, clenght)
                End If
            Else
                ' When the text is 106 characters or fewer, line1 takes all of it. Empty text
                ' gives an empty line1, which draws nothing.
                line1 = txtwarranty.Text.Substring(0, wlenght)
            End If

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
            mdate = line1
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, ypos)
            ' Each further warranty line moves ypos down by one line only when that line is
            ' non-empty, so a short warranty text leaves no blank rows.
            If Not line2 = "" Then
                ypos = ypos + printfont.Height + 3
                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                mdate = line2
                w = e.Graphics.MeasureString(mdate, printfont)
                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, ypos)
                If Not line3 = "" Then
                    ypos = ypos + printfont.Height + 3
                    printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                    mdate = line3
                    w = e.Graphics.MeasureString(mdate, printfont)
                    e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, ypos)
                End If
            End If

            ypos = ypos + printfont.Height + 15
            ' A rule separates the warranty block from the party block that follows.
            e.Graphics.DrawLine(Pens.Gray, xpos - 35, ypos, e.MarginBounds.Right - 34, ypos)

            printfont = SwapFont(printfont, "Times New Roman", 14, FontStyle.Bold)
            mdate = cmbpartyid.Text
            mdate = "M/s. :  " & mdate
            w = e.Graphics.MeasureString(mdate, printfont)

            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 20, ypos)
            ypos = ypos + printfont.Height + 2

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)

            ' The address, phone and mobile from the party lookups are joined onto one line under
            ' the party name.
            mdate = mpartyaddress + "   Phone - " + partyphone + "  Mob: - " + partymobile
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 20, ypos)

            ' Advancing ypos twice leaves a blank line between the party details and the rule that
            ' follows.
            ypos = ypos + printfont.Height + 2
            ypos = ypos + printfont.Height + 4

            e.Graphics.DrawLine(Pens.Gray, xpos - 35, ypos, e.MarginBounds.Right - 34, ypos)

            ypos = ypos + printfont.Height + 2

            ' "Unit" is drawn one line above "Price" at the same x, so together they form a
            ' two-line heading for the price column.
            mdate = "Unit"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 678, ypos)

            ypos = ypos + printfont.Height + 2

            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Bold)

            mdate = "DESCRIPTION"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 30, ypos)

            mdate = "Qty"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 615, ypos)

            mdate = "Price"
            w = e.Graphics.MeasureString(mdate, printfont)
            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 678, ypos)

            ypos = ypos + printfont.Height + 2
            e.Graphics.DrawLine(Pens.Gray, xpos - 35, ypos, e.MarginBounds.Right - 34, ypos)
            ' xp takes the y of the rule under the column headings. The box drawn next starts at
            ' yp, the y just below the copy label, and gets its height from that value.
            xp = ypos
            e.Graphics.DrawRectangle(Pens.Black, xpos - 35, yp, e.MarginBounds.Right - 50, xp - 60)
            ' From here yp marks the top of the item table. The closing box and the column
            ' dividers on the last page start from it.
            yp = ypos
            Dim irow As Integer
            ypos = ypos + (printfont.Height - 4)
            ' From here on, mlang is no longer the centering x. It becomes the running y of the
            ' item rows and, later, of the footer.
            mlang = ypos
            printfont = SwapFont(printfont, "Arial", 9, FontStyle.Regular)

            ' After any page that drew rows, hasmorerecords is -1 and the loop resumes at
            ' recpointer. On a fresh job or on the duplicate, recpointer has been reset to 0, so
            ' the list starts from the first row.
            If hasmorerecords = -1 Then
                For irow = recpointer To PrintSalegrid.Rows.Count - 1

                    ' Column 0 is right-aligned to end at xpos - 15, just left of the description.
                    e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(0).Value, printfont, Brushes.Black, xpos - 15, mlang, rightalign)

                    ' Rows whose description is "Offers :" are drawn in bold 9 point. Their column
                    ' 3 text is printed unformatted inside the description area at xpos + 528, not
                    ' in the price column.
                    If PrintSalegrid.Rows(irow).Cells(1).Value = "Offers :" Then
                        printfont = SwapFont(printfont, "Arial", 9, FontStyle.Bold)
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(1).Value, printfont, Brushes.Black, xpos - 10, mlang)
                    Else
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Regular)
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(1).Value, printfont, Brushes.Black, xpos - 10, mlang)
                    End If

                    ' The font goes back to 10 point regular, so a bold offers row does not carry
                    ' over to the quantity or price.
                    printfont = SwapFont(printfont, "Arial", 10, FontStyle.Regular)
                    e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(2).Value, printfont, Brushes.Black, xpos + 655, mlang, rightalign)

                    If PrintSalegrid.Rows(irow).Cells(1).Value = "Offers :" Then
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(3).Value, printfont, Brushes.Black, xpos + 528, mlang, rightalign)
                    Else
                        ' Column 3 is shown through Val and the "00.00" pattern, right-aligned to
                        ' end at xpos + 728. For example, "7" prints as 07.00, "12.5" as 12.50 and
                        ' non-numeric text as 00.00.
                        e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(irow).Cells(3).Value), "00.00") _
                                              , printfont, Brushes.Black, xpos + 728, mlang, rightalign)
                    End If

                    mlang = mlang + printfont.Height + 2
                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    ' norecords passes 30 on the 31st row of a page, so a page holds at most 31
                    ' rows. For example, 70 rows print as 31, 31 and 8 in each copy. recpointer is
                    ' left at the next row so the following page starts there.
                    If norecords > 30 Then
                        hasmorerecords = -1
                        recpointer = irow + 1
                        Exit For
                    End If

                    ' Once every grid row has been drawn across the pages, the loop stops and the
                    ' page is treated as the last one of the copy.
                    If recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = irow + 1
                        Exit For
                    End If
                    ' hasmorerecords is 0 only between rows. Both exits from the loop set it back
                    ' to -1.
                    hasmorerecords = 0
                Next irow
            Else
                ' This branch draws rows exactly like the one above, but it always starts at row 0
                ' and ignores recpointer.
                For irow = 0 To PrintSalegrid.Rows.Count - 1
                    e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(0).Value, printfont, Brushes.Black, xpos - 15, mlang, rightalign)

                    If PrintSalegrid.Rows(irow).Cells(1).Value = "Offers :" Then
                        printfont = SwapFont(printfont, "Arial", 9, FontStyle.Bold)
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(1).Value, printfont, Brushes.Black, xpos - 10, mlang)
                    Else
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Regular)
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(1).Value, printfont, Brushes.Black, xpos - 10, mlang)
                    End If

                    printfont = SwapFont(printfont, "Arial", 10, FontStyle.Regular)
                    e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(2).Value, printfont, Brushes.Black, xpos + 655, mlang, rightalign)

                    If PrintSalegrid.Rows(irow).Cells(1).Value = "Offers :" Then
                        e.Graphics.DrawString(PrintSalegrid.Rows(irow).Cells(3).Value, printfont, Brushes.Black, xpos + 528, mlang, rightalign)
                    Else
                        e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(irow).Cells(3).Value), "00.00") _
                                              , printfont, Brushes.Black, xpos + 728, mlang, rightalign)
                    End If

                    mlang = mlang + printfont.Height + 2

                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    If norecords > 30 Then 'Total No of records Can be accommodated in One Paper. 30 is a constant value .U can Make it As you wish
                        hasmorerecords = -1
                        recpointer = irow + 1
                        Exit For
                    End If
                    If recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = irow + 1
                        Exit For
                    End If
                    hasmorerecords = 0
                Next irow
            End If

            ' The page is closed either when the header has pushed ypos to at least 120 or when
            ' this page drew every row. If neither holds, control drops to the HasMorePages reset
            ' below.
            If ypos >= 120 = True Or norecords = totalrecords Then

                ' Rows remain, so another page is requested. isprinted is set to 0 so that page
                ' keeps the counters. Exit Do jumps past the line that clears HasMorePages.
                ' "Continued....." is placed a fixed 680 below the header position.
                If recfinished < totalrecords Then
                    isprinted = 0
                    e.HasMorePages = True
                    xp = mlang - 150
                    e.Graphics.DrawRectangle(Pens.Black, xpos - 35, yp, e.MarginBounds.Right - 50, xp - 40)
                    e.Graphics.DrawString("Continued.....", printfont, Brushes.Black, xpos + 560, ypos + 680)
                    Exit Do
                Else
                    ' This is the last page of the copy. The table is closed with a rule 10 below
                    ' the last row, and dividers at xpos + 590 and xpos + 655 separate the
                    ' description, quantity and price columns from the table top down.
                    mlang = mlang + 10
                    isprinted = -1
                    e.HasMorePages = False
                    e.Graphics.DrawLine(Pens.Gray, xpos - 35, mlang, e.MarginBounds.Right - 38, mlang)
                    printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                    xp = mlang

                    e.Graphics.DrawRectangle(Pens.Black, xpos - 35, yp, e.MarginBounds.Right - 50, xp - 180)
                    e.Graphics.DrawLine(Pens.Black, xpos + 590, yp, xpos + 590, mlang + 4)
                    e.Graphics.DrawLine(Pens.Black, xpos + 655, yp, xpos + 655, mlang + 4)

                    ' The footer starts one line plus 50 below the closing rule.
                    mlang = mlang + printfont.Height + 50

                    ' The VAT line is skipped only when taxlabel is -1. The start-of-job and
                    ' end-of-copy resets set it to 0.
                    If taxlabel = -1 Then
                    Else
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                        mdate = "VAT No."
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 20, mlang)

                        mdate = companyvatno
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 40, mlang)
                    End If

                    ' "For" followed by the company name goes on the right side, on the same line
                    ' as the VAT number.
                    mdate = "For " & mcompanyname
                    w = e.Graphics.MeasureString(mdate, printfont)
                    e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 550, mlang)

                    ' Each of CST, PAN and TIN adds a line only when its value is non-empty, so
                    ' absent numbers leave no gap.
                    If Not mCST = "" Then
                        mlang = mlang + printfont.Height + 2
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                        mdate = "CST No."
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 20, mlang)

                        mdate = mCST
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 40, mlang)
                    End If

                    If Not mpanno = "" Then
                        mlang = mlang + printfont.Height + 2
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                        mdate = "PAN No."
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 20, mlang)

                        mdate = mpanno
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 40, mlang)
                    End If

                    If Not companytinno = "" Then
                        mlang = mlang + printfont.Height + 2
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                        mdate = "TIN No."
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 20, mlang)

                        mdate = companytinno
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 40, mlang)
                    End If

                    If Not txtdisclaimer.Text = "" Then
                        mlang = mlang + printfont.Height + 2
                        printfont = SwapFont(printfont, "Arial", 10, FontStyle.Bold)
                        mdate = "Disclaimer :"
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos - 20, mlang)

                        line1 = ""
                        line2 = ""
                        line3 = ""
                        ' The disclaimer is cut the same way as the warranty: 106 characters, 106
                        ' characters, then the rest. Each part goes on its own line at xpos + 60,
                        ' moving down from the footer's running y in mlang.
                        mlength = txtdisclaimer.Text.Length
                        If mlength > 106 Then
                            line1 = txtdisclaimer.Text.Substring(0, 106)
                            clenght = 0
                            clenght = mlength - line1.Length

                            If clenght > 106 Then
                                line2 = txtdisclaimer.Text.Substring(106, 106)
                                clenght = mlength - (line1.Length + line2.Length)
                                If clenght > 0 Then
                                    line3 = txtdisclaimer.Text.Substring(line1.Length + line2.Length, clenght)
                                End If
                            Else
                                line2 = txtdisclaimer.Text.Substring(106, clenght)
                            End If
                        Else
                            line1 = txtdisclaimer.Text.Substring(0, mlength)
                        End If

                        printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                        mdate = line1
                        w = e.Graphics.MeasureString(mdate, printfont)
                        e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, mlang)
                        If Not line2 = "" Then
                            mlang = mlang + printfont.Height + 3
                            printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                            mdate = line2
                            w = e.Graphics.MeasureString(mdate, printfont)
                            e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, mlang)
                            If Not line3 = "" Then
                                mlang = mlang + printfont.Height + 3
                                printfont = SwapFont(printfont, "Times New Roman", 10, FontStyle.Regular)
                                mdate = line3
                                w = e.Graphics.MeasureString(mdate, printfont)
                                e.Graphics.DrawString(mdate, printfont, Brushes.Black, xpos + 60, mlang)
                            End If
                        End If
                    End If
                End If
            End If
            ' Any path that did not take the continue branch ends with HasMorePages false. The
            ' end-of-copy check after the loop may then set it back to true for the duplicate.
            e.HasMorePages = False
            Exit Do
        Loop
        ' This disposes the last font that SwapFont returned. Every earlier one was disposed when
        ' it was replaced.
        If printfont IsNot Nothing Then printfont.Dispose()
        CalibriFont.Dispose()
        RecordIndex = RecordIndex + 1
        ' A page that continues keeps the row counters. Otherwise, when the page just drawn was
        ' headed ORIGINAL, another page is requested and the row counters go back to zero. The
        ' next call then starts the item list again from row 0 and heads it DUPLICATE. Setting
        ' isprinted to 0 keeps the start-of-job block from turning fpage back to "O".
        If e.HasMorePages Then
            Exit Sub
        ElseIf fpage = "D" Then
            e.HasMorePages = True
            isprinted = 0
            recfinished = 0
            recpointer = 0
            totalamt = 0
            taxlabel = 0
            Exit Sub
        Else
            isprinted = -1
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Disposes the font passed in and returns a new one with the given family, size and style.
    ''' Each call site must assign the result back to the same variable and must not use the old
    ''' reference again. A new Font is created even when the family, size and style are unchanged.
    ''' </summary>
    Private Function SwapFont(ByVal oldFont As System.Drawing.Font, ByVal family As String, ByVal size As Single, ByVal style As FontStyle) As System.Drawing.Font
        If oldFont IsNot Nothing Then oldFont.Dispose()
        Return New System.Drawing.Font(family, size, style)
    End Function
End Class
