' Prints a challan from the form's current entry, one page per PrintPage call, first as an
' ORIGINAL copy and then again as a DUPLICATE. Each page draws a header from the form's text
' fields, with company rows from CompanyMaster and party rows from SellerPartyMaster, then up to
' 31 rows of PrintSalegrid. The page that holds the last row also gets the footer with tax numbers
' and the disclaimer. Progress between calls lives in class fields: recpointer and recfinished
' track rows, fpage tracks which copy is printing, and isprinted set to -1 makes the next call
' start a fresh job. The handler keeps the job going through e.HasMorePages, and it rewinds the
' row counters once so the duplicate copy can print.
Partial Public Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions are fixed offsets from xcoor, shared by the heading labels, the row cells
    ''' and the footer divider lines. Moving a column means changing its label, its row DrawString
    ''' and any divider together.
    ''' </summary>
    Private Sub pdcReport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage

        Dim xcoor As Integer
        Dim ycoor As Integer
        Dim middleofpage As Double

        Dim f As Font
        Dim s As SizeF

        Dim m As String

        ' isprinted -1 marks the start of a job: the row counters return to the first grid row and
        ' fpage returns to "O", so the first page is labelled ORIGINAL. Pages in the middle of a
        ' job arrive with isprinted 0 and skip this reset.
        If isprinted = -1 Then
            recfinished = 0
            recpointer = 0

            totalamt = 0.0

            taxlabel = 0
            ' fpage changes from "O" to "D" on the first ORIGINAL page and from "D" to "E" once
            ' the DUPLICATE copy begins. The end of the handler reads it to decide whether another
            ' copy is due.
            fpage = "O"

        End If

        '''''''''''''' Below is for Margins ''''''''''''''''''''''
        xcoor = e.PageBounds.Left
        ycoor = e.PageBounds.Top + 10
        ' This is half the full page width, so text centred on it is centred on the paper rather
        ' than between the margins.
        middleofpage = e.PageBounds.Width / 2

        ' The left edge sits 50 units in from the page edge. Rules and frames reach back to xcoor
        ' - 35, which is 15 units from the page edge.
        xcoor = xcoor + 50

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim rectprinting As Rectangle
        ' Like RecordIndex below, PageNumber is only incremented in this handler and never reset
        ' here.
        PageNumber = PageNumber + 1


        'do the PageNumber
        f = New Font("Arial", 10, FontStyle.Regular)
        ' With a point origin, Far alignment makes the text end at the given x, so serial numbers,
        ' Qty and Price are right-aligned to their offsets.
        Dim righta As New StringFormat
        righta.Alignment = StringAlignment.Far

        Dim centera As New StringFormat
        ' norecords counts rows on this page only and enforces the per-page limit. recfinished
        ' counts rows across the whole copy.
        norecords = 0
        ' totalrecords is re-read on every page, so the grid's row count must stay the same while
        ' a job prints, or the end-of-copy test compares against a different total.
        totalrecords = PrintSalegrid.RowCount

        centera.Alignment = StringAlignment.Center

        ' Every path through the body ends in Exit While, so this runs at most once per page.
        ' RecordIndex grows by one per page, not per row; the body is skipped only when the grid
        ' has no rows.
        While PrintSalegrid.Rows.Count > 0

            Dim headx As Integer
            headx = ycoor
            ycoor = ycoor + 8

            f = New Font("Arial", 12, FontStyle.Bold)
            m = "CHALLAN"

            s = e.Graphics.MeasureString(m, f)

            e.Graphics.DrawString(m, f, Brushes.Purple, middleofpage, ycoor, centera)
            ycoor = ycoor + f.Height + 1

            'print ORIGINAL DUPLICATE  here
            If fpage = "O" Or (fpage = "D" And recpointer > 0) Then
                ' A page is ORIGINAL on the first page of a job, and on any continuation page
                ' while fpage is "D" and rows have already printed (recpointer > 0). With 40 rows,
                ' the four pages read ORIGINAL, ORIGINAL, DUPLICATE, DUPLICATE.
                m = "ORIGINAL"
                fpage = "D"
            Else
                ' Reached when fpage is "D" with recpointer 0, which is the state the
                ' end-of-handler rewind leaves, and on every later page once fpage is "E".
                m = "DUPLICATE"
                fpage = "E"

            End If

            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 600, ycoor)

            ycoor = ycoor + f.Height + 4
            Dim startycord As Integer
            ' startycord marks the top of the header frame, just under the copy label.
            startycord = ycoor

            ''''''''''' Now doing the rest of the stuff - Party Address, phone, mobile ,CompName

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = "Memo No. :"

            s = e.Graphics.MeasureString(m, f)

            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 20, ycoor)
            m = txtcashmemno.Text
            f = New Font("Times New Roman", 12, FontStyle.Underline)
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 120, ycoor)

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = "Dated :"

            s = e.Graphics.MeasureString(m, f)

            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 500, ycoor)
            m = dtsaledate.Text
            f = New Font("Times New Roman", 10, FontStyle.Underline)

            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 560, ycoor)

            ycoor = ycoor + f.Height + 10
            Dim partyadd, partyph, partymobile, stadd, stph, stvat, ststax, stpan, stname, sttin As String
            ' Each party field is a separate lookup by the text in cmbpartyid. Doubling
            ' apostrophes keeps a name that contains ' inside the SQL string literal.
            partyadd = db.SelectData("Select PartyAddress from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")
            partyph = db.SelectData("Select PartyContactNo from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")
            partymobile = db.SelectData("Select PartyMobileNo from SellerPartyMaster where Partyname ='" + cmbpartyid.Text.Replace("'", "''") + "'")

            ' Val turns a blank or non-numeric office id into 0, so these company queries still
            ' run, with CompanyID=0.
            stadd = db.SelectData("select CompanyAddress from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))

            stph = db.SelectData("select CompanyPh from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            stvat = db.SelectData("select CompVAT from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            ststax = db.SelectData("select CompCST from CompanyMaster where Companyid=" & Val(txtofficeid.Text))

            stpan = db.SelectData("select CompPAN from CompanyMaster where Companyid=" & Val(txtofficeid.Text))
            sttin = db.SelectData("select CompTIN from CompanyMaster where Companyid=" & Val(txtofficeid.Text))

            f = New Font("Elephant", 12, FontStyle.Bold)

            stname = db.SelectData("Select CompanyName from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            m = stname
            s = e.Graphics.MeasureString(m, f)
            ' Passing middleofpage with Center alignment centres the company name on that x
            ' instead of starting the text there.
            e.Graphics.DrawString(m, f, Brushes.Purple, middleofpage, ycoor, centera)
            ycoor = ycoor + f.Height + 2

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = stadd + vbCrLf + "Phone - " + stph
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Purple, middleofpage, ycoor, centera)

            ycoor = ycoor + f.Height + 15

            ' Order number and date print only when an order number is entered. The despatch
            ' details share the same row further right, so ycoor advances once after both.
            If txtorderno.Text <> "" Then
                e.Graphics.DrawLine(Pens.Gray, xcoor - 35, ycoor, e.MarginBounds.Right - 34, ycoor)

                f = New Font("Times New Roman", 10, FontStyle.Bold)
                m = "Order No. "
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 15, ycoor)
                f = New Font("Times New Roman", 10, FontStyle.Regular)
                m = txtorderno.Text
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 55, ycoor)

                f = New Font("Times New Roman", 10, FontStyle.Bold)
                m = "Order Dt. "
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 180, ycoor)
                f = New Font("Times New Roman", 10, FontStyle.Regular)
                m = dtorderdate.Text
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 240, ycoor)

            End If
            ' This is checked independently of the order number, so the despatch text can appear
            ' on its row with nothing to its left.
            If txtdespatchedthru.Text <> "" Then
                f = New Font("Times New Roman", 10, FontStyle.Bold)
                m = "Desp Thru. "
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 320, ycoor)
                f = New Font("Times New Roman", 10, FontStyle.Regular)
                m = txtdespatchedthru.Text + "   Dated : " + dtdespatcheddate.Text
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 400, ycoor)
            End If

            ' The advance uses whichever font f was set to last, which depends on which of the two
            ' optional blocks ran.
            ycoor = ycoor + f.Height + 3

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = "Driver Name "
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 15, ycoor)
            f = New Font("Times New Roman", 10, FontStyle.Regular)
            m = txtdrivername.Text
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 80, ycoor)
            ycoor = ycoor + f.Height + 3

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = "Warranty : "
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 15, ycoor)

            ''''''''''''''''''''' Splitting the warranty into lines

            Dim w1, w2, w3 As String
            Dim w1len, revlen As Integer
            w1 = ""
            w2 = ""
            w3 = ""
            w1len = txtwarranty.Text.Length

            ' The warranty is cut into at most three lines: two of 106 characters, with the third
            ' taking the whole remainder uncapped. For example, 250 characters give lines of 106,
            ' 106 and 38; 150 give 106 and 44; exactly 212 give two full lines and no third.
            If w1len > 106 Then
                w1 = txtwarranty.Text.Substring(0, 106)

                revlen = 0
                revlen = w1len - w1.Length
                If revlen > 106 Then
                    w2 = txtwarranty.Text.Substring(106, 106)
                    revlen = w1len - (w1.Length + w2.Length)
                    If revlen > 0 Then
                        w3 = txtwarranty.Text.Substring(w1.Length + w2.Length, revlen)
                    End If
                Else
                    w2 = txtwarranty.Text.Substring(106, revlen)
                End If

            Else
                ' For 106 characters or fewer, including an empty box, the whole text is the only
                ' line.
                w1 = txtwarranty.Text.Substring(0, w1len)
            End If

            f = New Font("Times New Roman", 10, FontStyle.Regular)
            m = w1
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, ycoor)
            ' Each extra line moves ycoor down, so a longer warranty pushes the party block and
            ' the table further down the page.
            If w2 <> "" Then
                ycoor = ycoor + f.Height + 3
                f = New Font("Times New Roman", 10, FontStyle.Regular)
                m = w2
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, ycoor)
                If w3 <> "" Then
                    ycoor = ycoor + f.Height + 3
                    f = New Font("Times New Roman", 10, FontStyle.Regular)
                    m = w3
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, ycoor)
                End If
            End If
            ycoor = ycoor + f.Height + 15
            e.Graphics.DrawLine(Pens.Gray, xcoor - 35, ycoor, e.MarginBounds.Right - 34, ycoor)

            f = New Font("Times New Roman", 14, FontStyle.Bold)
            Dim partyname As String
            partyname = cmbpartyid.Text
            m = "M/s. :  " + partyname
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 20, ycoor)
            ycoor = ycoor + f.Height + 2

            f = New Font("Times New Roman", 10, FontStyle.Bold)
            ' Address, phone and mobile come from the three lookups made earlier and are joined on
            ' one line without wrapping.
            m = partyadd + "   Phone - " + partyph + "  Mob: - " + partymobile
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 20, ycoor)
            ycoor = ycoor + f.Height + 2

            ' ycoor advances a second line height here, which leaves a blank line before the rule
            ' above the column headings.
            ycoor = ycoor + f.Height + 4
            e.Graphics.DrawLine(Pens.Gray, xcoor - 35, ycoor, e.MarginBounds.Right - 34, ycoor)

            ycoor = ycoor + f.Height + 2
            ' "Unit" sits one line above "Price" at the same x, so that heading reads as two
            ' lines. Qty and DESCRIPTION share the lower line.
            m = "Unit"
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 678, ycoor)

            ycoor = ycoor + f.Height + 2
            f = New Font("Times New Roman", 10, FontStyle.Bold)
            m = "DESCRIPTION"
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 30, ycoor)


            m = "Qty"
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 615, ycoor)
            m = "Price"
            s = e.Graphics.MeasureString(m, f)
            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 678, ycoor)


            ycoor = ycoor + f.Height + 2
            e.Graphics.DrawLine(Pens.Gray, xcoor - 35, ycoor, e.MarginBounds.Right - 34, ycoor)

            Dim grender As Integer
            ' grender holds the y just below the column headings. The frame drawn next gets width
            ' MarginBounds.Right - 50 and height grender - 60, both as extents, because
            ' DrawRectangle takes a width and height rather than corner coordinates.
            grender = ycoor

            ''''''''''' Now stat frame here ''''''''''''

            e.Graphics.DrawRectangle(Pens.Black, xcoor - 35, startycord, e.MarginBounds.Right - 50, grender - 60)

            ' From here on, startycord marks the top of the item table, so the continuation and
            ' footer frames start below the headings.
            startycord = ycoor


            ''''''''''''''''''''''''''''''''''''''''''''

            '''''''''''''''''''''''''''''''''''''''''''''''''''
            ycoor = ycoor + f.Height - 4
            Dim maingrendy As Integer
            ' maingrendy is the running y for the item rows and later the footer, while ycoor
            ' stays at the table top.
            maingrendy = ycoor
            ''''''''''''''''''''''''''

            f = New Font("Arial", 9, FontStyle.Regular)

            ''''''''''' If more records in the grid we will do '''

            If hasmorerecords = -1 Then
                'do more records

                For i As Integer = recpointer To PrintSalegrid.Rows.Count - 1
                    ''''''''' SNo''''''''''''''''

                    e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(0).Value), f, Brushes.Black, xcoor - 15, maingrendy, righta)

                    ''''''''' Description'''''''''''
                    If PrintSalegrid.Rows(i).Cells(1).Value = "Offers :" Then
                        ' A row whose description is exactly "Offers :" is printed in bold 9 pt.
                        ' Its price cell is shown as raw text ending at xcoor+528 instead of as a
                        ' formatted price.
                        f = New Font("Arial", 9, FontStyle.Bold)
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(1).Value), f, Brushes.Black, xcoor - 10, maingrendy)
                    Else
                        f = New Font("Arial", 10, FontStyle.Regular)
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(1).Value), f, Brushes.Black, xcoor - 10, maingrendy)
                    End If

                    ''''''''''''' Qty '''''''''''''''

                    f = New Font("Arial", 10, FontStyle.Regular)
                    ' Qty is drawn as stored in the cell, right-aligned to xcoor+655, the same x
                    ' as the footer's divider line.
                    e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(2).Value), f, Brushes.Black, xcoor + 655, maingrendy, righta)

                    ''''''''' Price'''''''''''

                    If PrintSalegrid.Rows(i).Cells(1).Value = "Offers :" Then
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(3).Value), f, Brushes.Black, xcoor + 528, maingrendy, righta)
                    Else
                        ' Val followed by Format "00.00" gives at least two integer digits and two
                        ' decimals: 5 prints as 05.00, 123.456 as 123.46, and a non-numeric cell
                        ' as 00.00.
                        e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(3).Value), "00.00"), f, Brushes.Black, xcoor + 728, maingrendy, righta)
                    End If


                    ' Row spacing follows the Qty font height plus 2, since f was last set for the
                    ' Qty cell.
                    maingrendy = maingrendy + f.Height + 2
                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    ' The check comes after the increment, so a page holds 31 rows: the 31st row
                    ' makes norecords 31. recpointer then records the next grid index to print.
                    If norecords > 30 Then
                        hasmorerecords = -1 'but will hve to set every print function to 0 after exit
                        recpointer = i + 1
                        Exit For
                    End If

                    ' Ends the copy on its last row. recfinished and recpointer start together
                    ' from 0 in a job, so the last row always meets one of the two exits and
                    ' leaves hasmorerecords at -1. Later pages therefore take this recpointer
                    ' branch, which starts at the top when recpointer is 0.
                    If recfinished >= totalrecords Then

                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    End If

                    ' Only rows that pass both exits clear the flag, and the row that ends the
                    ' pass sets it back to -1.
                    hasmorerecords = 0
                Next
            Else
                'allnew records

                For i As Integer = 0 To PrintSalegrid.Rows.Count - 1
                    ''''''''' SNo''''''''''''''''

                    e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(0).Value), f, Brushes.Black, xcoor - 15, maingrendy, righta)

                    ''''''''' Description'''''''''''
                    If PrintSalegrid.Rows(i).Cells(1).Value = "Offers :" Then
                        ' This branch starts at row 0 whatever recpointer holds, and otherwise
                        ' draws each row exactly as the branch above does.
                        f = New Font("Arial", 9, FontStyle.Bold)
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(1).Value), f, Brushes.Black, xcoor - 10, maingrendy)
                    Else
                        f = New Font("Arial", 10, FontStyle.Regular)
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(1).Value), f, Brushes.Black, xcoor - 10, maingrendy)
                    End If

                    ''''''''''''' Qty '''''''''''''''

                    f = New Font("Arial", 10, FontStyle.Regular)
                    e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(2).Value), f, Brushes.Black, xcoor + 655, maingrendy, righta)

                    ''''''''' Price'''''''''''

                    If PrintSalegrid.Rows(i).Cells(1).Value = "Offers :" Then
                        e.Graphics.DrawString(CStr(PrintSalegrid.Rows(i).Cells(3).Value), f, Brushes.Black, xcoor + 528, maingrendy, righta)
                    Else
                        e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(3).Value), "00.00"), f, Brushes.Black, xcoor + 728, maingrendy, righta)
                    End If


                    maingrendy = maingrendy + f.Height + 2
                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    If norecords > 30 Then
                        hasmorerecords = -1 'but will hve to set every print function to 0 after exit
                        recpointer = i + 1
                        Exit For
                    End If

                    If recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    End If

                    hasmorerecords = 0
                Next
            End If

            ' Page-closing work runs when ycoor, still at the table top, is at least 120, or when
            ' this page held every row. The inner test then tells a continuation page apart from
            ' the copy's last page.
            If ycoor >= 120 Or norecords = totalrecords Then

                ' Rows remain for this copy. With 40 rows, for example, the first page stops at
                ' recfinished 31, draws the frame and "Continued.....", and asks for another page.
                If recfinished < totalrecords Then

                    ' isprinted 0 stops the next call from resetting recpointer, so the next page
                    ' resumes at the stored row.
                    isprinted = 0
                    e.HasMorePages = True

                    ' The continuation frame height comes from the last row's y (maingrendy - 150,
                    ' then less 40). The label sits a fixed 680 below the table top, not below the
                    ' last row.
                    grender = maingrendy - 150
                    e.Graphics.DrawRectangle(Pens.Black, xcoor - 35, startycord, e.MarginBounds.Right - 50, grender - 40)

                    e.Graphics.DrawString("Continued.....", f, Brushes.Black, xcoor + 560, ycoor + 680)


                    ' Leaving here skips the line further down that clears HasMorePages, so the
                    ' True set above reaches both the printer and the end-of-handler check.
                    Exit While

                End If
                maingrendy = maingrendy + 10
                ' Marks the copy as done. After the loop, isprinted goes back to 0 if the
                ' DUPLICATE copy still has to follow.
                isprinted = -1
                e.HasMorePages = False

                e.Graphics.DrawLine(Pens.Gray, xcoor - 35, maingrendy, e.MarginBounds.Right - 38, maingrendy)

                '''''''THE REST OF FOOTER RACE IT IS'''''''''''''

                'next & battam line over here

                f = New Font("Arial", 10, FontStyle.Bold)
                grender = maingrendy
                e.Graphics.DrawRectangle(Pens.Black, xcoor - 35, startycord, e.MarginBounds.Right - 50, grender - 180)

                ' Vertical dividers at xcoor+590 and xcoor+655 run from the table top to just past
                ' the closing rule, separating description, Qty and Price.
                e.Graphics.DrawLine(Pens.Black, xcoor + 590, startycord, xcoor + 590, maingrendy + 4)
                e.Graphics.DrawLine(Pens.Black, xcoor + 655, startycord, xcoor + 655, maingrendy + 4)

                ' Leaves a gap of one line height plus 50 units between the table and the tax
                ' lines.
                maingrendy = maingrendy + f.Height + 50

                ' Both resets in this handler set taxlabel to 0, so the VAT line prints unless
                ' taxlabel is -1 by this point.
                If taxlabel = -1 Then

                Else

                    f = New Font("Arial", 10, FontStyle.Bold)
                    m = "VAT No."
                    s = e.Graphics.MeasureString(m, f)

                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 20, maingrendy)

                    m = stvat
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 40, maingrendy)

                End If

                ' "For" and the company name share the VAT row on the right, in bold Arial,
                ' whether or not the VAT branch ran.
                m = "For " + stname
                s = e.Graphics.MeasureString(m, f)
                e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 550, maingrendy)

                ' CST, PAN and TIN each print only when the company has a non-empty value, and
                ' each moves maingrendy down one line first, so a missing number leaves no gap.
                If ststax <> "" Then
                    maingrendy = maingrendy + f.Height + 2
                    f = New Font("Arial", 10, FontStyle.Bold)
                    m = "CST No."
                    s = e.Graphics.MeasureString(m, f)

                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 20, maingrendy)
                    m = ststax
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 40, maingrendy)
                End If
                If stpan <> "" Then
                    maingrendy = maingrendy + f.Height + 2
                    f = New Font("Arial", 10, FontStyle.Bold)
                    m = "PAN No."
                    s = e.Graphics.MeasureString(m, f)

                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 20, maingrendy)
                    m = stpan
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 40, maingrendy)

                End If
                If sttin <> "" Then
                    maingrendy = maingrendy + f.Height + 2
                    f = New Font("Arial", 10, FontStyle.Bold)
                    m = "TIN No."
                    s = e.Graphics.MeasureString(m, f)

                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 20, maingrendy)
                    m = sttin
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 40, maingrendy)
                End If
                ' The disclaimer reuses w1 to w3 and the same 106-character split as the warranty,
                ' starting at the footer's current y.
                If txtdisclaimer.Text <> "" Then
                    maingrendy = maingrendy + f.Height + 2
                    f = New Font("Arial", 10, FontStyle.Bold)
                    m = "Disclaimer :"
                    s = e.Graphics.MeasureString(m, f)

                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor - 20, maingrendy)
                    Dim cd1len, revcdlen As Integer

                    w1 = ""
                    w2 = ""
                    w3 = ""
                    cd1len = txtdisclaimer.Text.Length

                    If cd1len > 106 Then
                        w1 = txtdisclaimer.Text.Substring(0, 106)

                        revcdlen = 0
                        revcdlen = cd1len - w1.Length
                        If revcdlen > 106 Then
                            w2 = txtdisclaimer.Text.Substring(106, 106)
                            revcdlen = cd1len - (w1.Length + w2.Length)
                            If revcdlen > 0 Then
                                w3 = txtdisclaimer.Text.Substring(w1.Length + w2.Length, revcdlen)
                            End If
                        Else
                            w2 = txtdisclaimer.Text.Substring(106, revcdlen)
                        End If

                    Else
                        w1 = txtdisclaimer.Text.Substring(0, cd1len)
                    End If

                    f = New Font("Times New Roman", 10, FontStyle.Regular)
                    m = w1
                    s = e.Graphics.MeasureString(m, f)
                    e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, maingrendy)
                    If w2 <> "" Then
                        maingrendy = maingrendy + f.Height + 3
                        f = New Font("Times New Roman", 10, FontStyle.Regular)
                        m = w2
                        s = e.Graphics.MeasureString(m, f)
                        e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, maingrendy)
                        If w3 <> "" Then
                            maingrendy = maingrendy + f.Height + 3
                            f = New Font("Times New Roman", 10, FontStyle.Regular)
                            m = w3
                            s = e.Graphics.MeasureString(m, f)
                            e.Graphics.DrawString(m, f, Brushes.Black, xcoor + 60, maingrendy)
                        End If
                    End If

                End If


            End If

            ' Reached after the footer, and also when the page-closing test fails. Clearing
            ' HasMorePages here leaves the decision to the block after the loop, which may request
            ' the DUPLICATE copy.
            e.HasMorePages = False
            Exit While

        End While

        ' When a job starts with isprinted -1 and the grid is empty, the loop never runs and fpage
        ' is still "O", so the job ends after a single blank page.
        RecordIndex = RecordIndex + 1
        ''''''''''''''''END MAIN BODY'''''''''''''''''

        If fpage = "D" And Not e.HasMorePages Then
            ' After the last ORIGINAL page (fpage still "D"), one more page is requested and the
            ' counters rewind so the whole grid prints again. recpointer 0 then makes the heading
            ' test print DUPLICATE and set fpage to "E", so this branch runs once per job.
            e.HasMorePages = True

            ' Set to 0 rather than -1, so the next call skips the start-of-job reset that would
            ' put fpage back to "O".
            isprinted = 0
            recfinished = 0
            recpointer = 0

            totalamt = 0.0

            ' The DUPLICATE copy now starts from the same row and tax-label state that the
            ' ORIGINAL did.
            taxlabel = 0
        Else
            ' Any other case ends the job once no more pages are requested. isprinted -1 makes the
            ' next PrintPage call reset the counters and set fpage back to "O", so a reprint starts
            ' again with ORIGINAL. On the continuation path the 0 stays, so the next page carries on.
            If Not e.HasMorePages Then isprinted = -1

        End If

    End Sub

End Class
