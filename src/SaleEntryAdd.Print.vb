' Prints a sales invoice from PrintSalegrid twice in one print job, first headed ORIGINAL and then
' DUPLICATE. The print document calls the PrintPage handler once per page. Form-level fields carry
' progress between calls: isprinted, recpointer, recfinished, hasmorerecords and fpage. They must
' not be changed while a job is running. Every page draws the company, buyer and column headers,
' looking up company and buyer details through db.SelectData, and then prints up to 31 grid rows.
' The last page of each copy adds the totals, the column rules, the GST number and the signature.
' After the original's last page, the counters are reset and another page is requested, so the
' duplicate starts again from the first row.
Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print job keeps calling this handler while e.HasMorePages is True when it returns.
    ''' Layout uses fixed x offsets from marginleft, and every heading, cell and rule depends on
    ''' those offsets lining up, so moving one column means moving its heading, its cells and its
    ''' vertical rule together.
    ''' </summary>
    Private Sub pdcReport_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Pdcreport.PrintPage
        ' isprinted is -1 once a copy has completed, so the next call starts a fresh job at row 0
        ' headed ORIGINAL. Between pages of a copy it is 0, which keeps fpage, recpointer and
        ' recfinished as the previous page left them.
        If isprinted = -1 Then

            recfinished = 0
            recpointer = 0
            totalamt = 0
            taxlabel = 0
            fpage = "O"
        End If

        Dim marginleft As Integer = e.PageBounds.Left
        Dim margintop As Integer = e.PageBounds.Top + 10
        ' Centred texts are drawn with aligncenter at this x, so their midpoint falls at half the
        ' page width.
        Dim centercolumn As Double = e.PageBounds.Width / 2

        marginleft = marginleft + 50
        PageNumber = PageNumber + 1

        Dim printfont As Font
        Dim sizemeasure As SizeF
        Dim printext As String
        printfont = New Font("Arial", 10, FontStyle.Regular)
        Dim alignright As New StringFormat
        alignright.Alignment = StringAlignment.Far
        Dim aligncenter As New StringFormat
        ' norecords counts rows on this page only, while recfinished counts rows across all pages
        ' of the current copy.
        norecords = 0
        totalrecords = PrintSalegrid.RowCount

        aligncenter.Alignment = StringAlignment.Center
        ' Every path through the body ends in Exit While, so it runs at most once per page. It is
        ' skipped only when the grid has no rows.
        While PrintSalegrid.Rows.Count > 0
            Dim my As Integer = margintop
            margintop = margintop + 8

            printfont = New Font("Arial", 12, FontStyle.Bold)
            printext = "TAX INVOICE"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Purple, centercolumn, margintop, aligncenter)

            margintop = margintop + (printfont.Height + 1)
            printfont = New Font("Arial", 12, FontStyle.Bold)
            printext = "CASH/CREDIT"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Purple, centercolumn, margintop, aligncenter)

            ' fpage moves from O to D when ORIGINAL is drawn. Any other value prints DUPLICATE and
            ' becomes E, so each page of the duplicate stays DUPLICATE until a completed copy lets
            ' the top of the handler set fpage back to O.
            If fpage = "O" Then
                printext = "ORIGINAL"
                fpage = "D"
            Else
                printext = "DUPLICATE"
                fpage = "E"
            End If
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 600, margintop)

            margintop = margintop + printfont.Height + 4
            Dim boxtop As Integer
            ' boxtop records where the header block begins, for the rectangle drawn after the
            ' column headings.
            boxtop = margintop

            printfont = New Font("Times New Roman", 10, FontStyle.Bold)
            printext = "Memo No. :"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 20, margintop)
            ' The memo number and date are printed as the text currently shown in the form's
            ' controls.
            printext = txtcashmemno.Text
            printfont = New Font("Times New Roman", 12, FontStyle.Underline)
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 120, margintop)

            printfont = New Font("Times New Roman", 10, FontStyle.Bold)
            printext = "Dated :"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 500, margintop)

            printext = dtsaledate.Text
            printfont = New Font("Times New Roman", 10, FontStyle.Underline)
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 560, margintop)
            margintop = margintop + printfont.Height + 10

            Dim buyeraddress, buyerphone As String
            ' The buyer's address and phone print under the buyer name. Doubling single quotes keeps
            ' a name containing an apostrophe inside the SQL literal.
            buyeraddress = db.SelectData("Select PartyAddress from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "'")
            buyerphone = db.SelectData("Select PartyContactNo from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "'")
            Dim buyermobile As String = db.SelectData("Select PartyMobileNo from SellerPartyMaster where Partyname ='" & cmbpartyid.Text.Replace("'", "''") & "'")


            Dim companyaddress, companyname, companyphone As String
            ' Val turns the office id text into a number, and non-numeric text gives 0, so the
            ' lookups then ask for CompanyID 0. Each company detail is fetched by its own query
            ' with the same condition.
            companyaddress = db.SelectData("select CompanyAddress from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            companyphone = db.SelectData("select CompanyPh from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            Dim GST As String = db.SelectData("select CompGST from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))
            printfont = New Font("Elephant", 12, FontStyle.Bold)

            companyname = db.SelectData("Select CompanyName from CompanyMaster Where CompanyID=" & Val(txtofficeid.Text))

            printext = companyname
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Purple, centercolumn, margintop, aligncenter)
            margintop = margintop + printfont.Height + 2

            printfont = New Font("Times New Roman", 10, FontStyle.Bold)
            printext = companyaddress & "  Phone - " & companyphone
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Purple, centercolumn, margintop, aligncenter)
            margintop = margintop + printfont.Height + 5

            printfont = New Font("Times New Roman", 14, FontStyle.Bold)
            Dim Customer As String
            Customer = cmbpartyid.Text
            printext = "M/s. :  " & Customer
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 20, margintop)
            margintop = margintop + printfont.Height + 2

            printfont = New Font("Times New Roman", 10, FontStyle.Bold)
            ' vbNewLine splits this into two printed lines, the address and then the phone
            ' numbers.
            printext = buyeraddress & vbNewLine & "Phone - " & buyerphone & "  Mob: - " & buyermobile
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 20, margintop)

            ' margintop is advanced twice here because the text above takes two lines.
            margintop = margintop + printfont.Height + 2

            margintop = margintop + printfont.Height + 2
            ' A gray rule separates the party block from the column headings.
            e.Graphics.DrawLine(Pens.Gray, marginleft - 35, margintop, e.MarginBounds.Right - 34, margintop)


            ' SGST and CGST sit on their own row as group labels above the (%) and Amt. headings
            ' printed next, giving each tax a rate column and an amount column.
            margintop = margintop + printfont.Height + 2
            printfont = New Font("Times New Roman", 10, FontStyle.Bold)
            printext = "SGST"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 453, margintop)
            printext = "CGST"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 565, margintop)
            margintop = margintop + printfont.Height + 2

            ' These heading x positions must match the cell positions used for the rows below. For
            ' example, Amount at +687 sits left of the right-aligned amounts that end at +728.
            printfont = New Font("Times New Roman", 12, FontStyle.Bold)
            printext = "DESCRIPTION"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 30, margintop)


            printfont = New Font("Times New Roman", 9, FontStyle.Bold)
            printext = "Qty"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 290, margintop)

            printext = "Rate"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 350, margintop)

            printext = "Value"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 385, margintop)

            printext = "(%)"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 442, margintop)

            printext = "Amt."
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 505, margintop)

            printext = "(%)"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 550, margintop)

            printext = "Amt."
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 610, margintop)
            printext = "Amount"
            sizemeasure = e.Graphics.MeasureString(printext, printfont)
            e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 687, margintop)

            margintop = margintop + printfont.Height + 2
            e.Graphics.DrawLine(Pens.Gray, marginleft - 35, margintop, e.MarginBounds.Right - 34, margintop)

            Dim boxheight As Integer
            ' boxheight holds the y of the rule under the headings. The rectangle height passed
            ' below is boxheight minus a fixed 60, not a difference from boxtop.
            boxheight = margintop

            ' The header box spans from the memo line (boxtop) down to the column headings.
            ' boxtop then moves to the table top, so the later boxes and column lines start
            ' there.
            e.Graphics.DrawRectangle(Pens.Black, marginleft - 35, boxtop, e.MarginBounds.Right - 50, boxheight - 60)

            ' From here on, boxtop marks the table top rather than the memo line.
            boxtop = margintop
            ' Rows start one font height less 4 below the heading rule.
            margintop = margintop + printfont.Height - 4

            Dim ffirstpos As Integer
            ' From here on, ffirstpos is the y cursor for the rows and the totals. margintop stays
            ' at the table top and is used later only for the page-break test and the position of
            ' the continuation note.
            ffirstpos = margintop
            printfont = New Font("Arial", 9, FontStyle.Regular)

            ' When hasmorerecords is -1, printing resumes at recpointer using 10-point Arial.
            ' Otherwise rows print from row 0 in the 9-point font created just above. Both exits
            ' from either loop set hasmorerecords to -1, so later pages of a copy take the resume
            ' branch.
            If hasmorerecords = -1 Then
                For i As Integer = recpointer To (PrintSalegrid.Rows.Count - 1)
                    ' The 10-point font is disposed and recreated for every row.
                    printfont.Dispose()
                    printfont = New Font("Arial", 10, FontStyle.Regular)
                    ' Cell 0 is right-aligned so that it ends just left of marginleft, and cell 1
                    ' begins beside it. Cells 3 to 10 are mostly right-aligned, so the numbers
                    ' line up on their right edges under the matching headings.
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(0).Value, printfont, Brushes.Black, marginleft - 15, ffirstpos, alignright)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(1).Value, printfont, Brushes.Black, marginleft - 10, ffirstpos)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(2).Value, printfont, Brushes.Black, marginleft + 200, ffirstpos)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(3).Value, printfont, Brushes.Black, marginleft + 320, ffirstpos, alignright)
                    ' Val converts the cell text, so blank or non-numeric text prints as 0. The
                    ' format "00.00" forces at least two integer digits: 5.5 prints as 05.50 and 0
                    ' as 00.00.
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(4).Value), "00.00"), printfont, Brushes.Black, marginleft + 380, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(5).Value), "00.00"), printfont, Brushes.Black, marginleft + 440, ffirstpos, alignright)
                    ' Cells 6 and 8 are the tax rates. They use "0.00", so 9 prints as 9.00, and
                    ' they are left-aligned starting at the same x where the previous column's
                    ' right-aligned value ends.
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(6).Value), "0.00"), printfont, Brushes.Black, marginleft + 440, ffirstpos)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(7).Value), "00.00"), printfont, Brushes.Black, marginleft + 540, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(8).Value), "0.00"), printfont, Brushes.Black, marginleft + 550, ffirstpos)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(9).Value), "00.00"), printfont, Brushes.Black, marginleft + 650, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(10).Value), "00.00"), printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)

                    ' Each row moves down by the font height plus 2.
                    ffirstpos = ffirstpos + printfont.Height + 2
                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    ' norecords passes 30 after the 31st row, so a page holds at most 31 rows, and
                    ' recpointer then points at the next unprinted row. Example with 40 rows: the
                    ' first page prints rows 0 to 30 and sets recpointer to 31. The next page
                    ' prints rows 31 to 39, where recfinished reaches 40 and the loop stops with
                    ' recpointer at 40.
                    If norecords > 30 Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    ElseIf recfinished >= totalrecords Then
                        hasmorerecords = -1
                        recpointer = i + 1
                        Exit For
                    Else
                        ' hasmorerecords is 0 only between rows, because every exit from the loop
                        ' overwrites it with -1.
                        hasmorerecords = 0
                    End If
                Next
            Else
                ' This branch starts at row 0 whatever recpointer holds.
                For i As Integer = 0 To (PrintSalegrid.Rows.Count - 1)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(0).Value, printfont, Brushes.Black, marginleft - 15, ffirstpos, alignright)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(1).Value, printfont, Brushes.Black, marginleft - 10, ffirstpos)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(2).Value, printfont, Brushes.Black, marginleft + 200, ffirstpos)
                    e.Graphics.DrawString(PrintSalegrid.Rows(i).Cells(3).Value, printfont, Brushes.Black, marginleft + 320, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(4).Value), "00.00"), printfont, Brushes.Black, marginleft + 380, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(5).Value), "00.00"), printfont, Brushes.Black, marginleft + 440, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(6).Value), "0.00"), printfont, Brushes.Black, marginleft + 440, ffirstpos)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(7).Value), "00.00"), printfont, Brushes.Black, marginleft + 540, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(8).Value), "0.00"), printfont, Brushes.Black, marginleft + 550, ffirstpos)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(9).Value), "00.00"), printfont, Brushes.Black, marginleft + 650, ffirstpos, alignright)
                    e.Graphics.DrawString(Format(Val(PrintSalegrid.Rows(i).Cells(10).Value), "00.00"), printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)

                    ffirstpos = ffirstpos + printfont.Height + 2
                    norecords = norecords + 1
                    recfinished = recfinished + 1

                    If norecords > 30 Then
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

            ' The closing block runs when margintop has reached 120 or when the whole grid fitted
            ' on this page. Otherwise no box, totals or continuation note is drawn, and
            ' HasMorePages is set False below.
            If margintop >= 120 Or norecords = totalrecords Then

                ' Rows remain in this copy, so another page is requested. isprinted is left at 0
                ' so that the next call keeps recpointer and recfinished.
                If recfinished < totalrecords Then
                    isprinted = 0
                    e.HasMorePages = True

                    ' The box for a continued table is sized from the last row's y minus fixed
                    ' offsets. The "Continued" note is placed at a fixed distance below the table
                    ' top.
                    boxheight = ffirstpos - 150
                    e.Graphics.DrawRectangle(Pens.Black, marginleft - 35, boxtop, e.MarginBounds.Right - 50, boxheight - 40)
                    e.Graphics.DrawString("Continued.....", printfont, Brushes.Black, marginleft + 560, margintop + 680)

                    ' Leaving the loop here skips the HasMorePages = False after the If, so the
                    ' True set above reaches the checks after the loop.
                    Exit While
                Else
                    ' This is the last page of the current copy, so the totals go 10 below the
                    ' last row.
                    ffirstpos = ffirstpos + 10
                    ' Marks the copy as complete. For the original, the code after the loop sets
                    ' this back to 0 and forces the duplicate.
                    isprinted = -1

                    e.HasMorePages = False

                    e.Graphics.DrawLine(Pens.Gray, marginleft - 35, ffirstpos, e.MarginBounds.Right - 38, ffirstpos)
                    printfont = New Font("Arial", 10, FontStyle.Bold)

                    printext = "TOTAL'S :-"
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 180, ffirstpos)

                    ' The sale total row prints only when its text is a positive number. With
                    ' zero, blank or negative text the row is skipped and the lines below move up
                    ' one row.
                    If Val(txtsaletotalvalue.Text) > 0 Then
                        ffirstpos = ffirstpos + printfont.Height + 2
                        printext = "Sale Total :-"
                        sizemeasure = e.Graphics.MeasureString(printext, printfont)
                        e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 180, ffirstpos)
                        printfont = New Font("Arial", 10, FontStyle.Bold)
                        Dim Saletotal As String = Format(Val(txtsaletotalvalue.Text), "00.00")
                        printext = Saletotal
                        sizemeasure = e.Graphics.MeasureString(printext, printfont)
                        e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)
                    End If

                    ffirstpos = ffirstpos + printfont.Height + 2
                    e.Graphics.DrawLine(Pens.Gray, marginleft + 655, ffirstpos, e.MarginBounds.Right - 38, ffirstpos)
                    printfont = New Font("Arial", 10, FontStyle.Bold)

                    printext = "TOTAL BILL AMT :-"
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 180, ffirstpos)
                    printfont = New Font("Arial", 10, FontStyle.Bold)
                    ' The bill, paid and due figures are read from the form's text boxes, not
                    ' summed from the grid. They are right-aligned at +728, like the Amount
                    ' column.
                    Dim GTotals As String = Format(Val(txtpayableamt.Text), "00.00")
                    printext = GTotals
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)
                    ffirstpos = ffirstpos + printfont.Height + 2

                    printfont = New Font("Arial", 10, FontStyle.Bold)
                    printext = "PAID AMT :-"
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 180, ffirstpos)
                    printfont = New Font("Arial", 10, FontStyle.Bold)
                    Dim AmtPaid As String = Format(Val(txtamountpaid.Text), "00.00")
                    printext = AmtPaid
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)
                    ffirstpos = ffirstpos + printfont.Height + 2

                    printfont = New Font("Arial", 10, FontStyle.Bold)
                    printext = "DUE AMT :-"
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 180, ffirstpos)

                    printfont = New Font("Arial", 10, FontStyle.Bold)

                    Dim BalAmt As String = Format(Val(txtbalanceamt.Text), "00.00")
                    printext = BalAmt
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 728, ffirstpos, alignright)

                    boxheight = ffirstpos
                    ' Draws the closing table box. Seven vertical rules then run from the table
                    ' top to 18 below the due-amount row, separating the numeric columns between
                    ' the heading positions.
                    e.Graphics.DrawRectangle(Pens.Black, marginleft - 35, boxtop, e.MarginBounds.Right - 50, boxheight - 230)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 323, boxtop, marginleft + 323, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 383, boxtop, marginleft + 383, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 435, boxtop, marginleft + 435, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 482, boxtop, marginleft + 482, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 545, boxtop, marginleft + 545, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 590, boxtop, marginleft + 590, ffirstpos + 18)
                    e.Graphics.DrawLine(Pens.Black, marginleft + 655, boxtop, marginleft + 655, ffirstpos + 18)
                    ' Leaves a 50-unit gap below the totals before the GST and signature row.
                    ffirstpos = ffirstpos + printfont.Height + 50

                    ' The GST line prints unless taxlabel is -1. This handler only ever sets
                    ' taxlabel to 0.
                    If taxlabel = -1 Then

                    Else

                        printfont = New Font("Arial", 10, FontStyle.Bold)
                        printext = "GST No."
                        sizemeasure = e.Graphics.MeasureString(printext, printfont)
                        e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft - 20, ffirstpos)
                        printext = GST
                        sizemeasure = e.Graphics.MeasureString(printext, printfont)
                        e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 40, ffirstpos)
                    End If
                    ' The signature label goes on the same row as the GST line, at the right, in
                    ' the current bold font, whether or not GST was printed.
                    printext = "Signature"
                    sizemeasure = e.Graphics.MeasureString(printext, printfont)
                    e.Graphics.DrawString(printext, printfont, Brushes.Black, marginleft + 550, ffirstpos)
                End If
            End If

            ' Reached on the last page of a copy and when the closing block was skipped. The code
            ' after the loop can still turn this back to True.
            e.HasMorePages = False
            Exit While
        End While

        RecordIndex = RecordIndex + 1

        ' Runs after every page. When the original continues, fpage goes back to O so the next
        ' page is headed ORIGINAL too. When the original's last page was drawn, fpage is D, so
        ' this forces one more page and resets the row counters so the duplicate starts again from
        ' the first grid row. It overrides the HasMorePages = False set inside the loop.
        If fpage = "D" AndAlso e.HasMorePages Then
            fpage = "O"
        ElseIf fpage = "D" Then
            e.HasMorePages = True
            ' Setting isprinted to 0 stops the top of the handler from resetting fpage to O, so
            ' the forced page is headed DUPLICATE. Setting recfinished and recpointer to 0
            ' restarts the rows from the first grid row.
            isprinted = 0
            recfinished = 0
            recpointer = 0
            totalamt = 0
            taxlabel = 0
        ElseIf recfinished >= totalrecords Then
            ' After the duplicate's last page fpage is E, so this marks the job as done and the
            ' next print starts fresh as ORIGINAL. With an empty grid the loop is skipped and
            ' fpage stays O, so after a completed copy the page is blank and no duplicate follows.
            isprinted = -1
        End If
    End Sub
End Class
