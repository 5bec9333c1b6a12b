' Lets the user edit an existing challan: btnshow loads its header, consignor details and detail
' lines into the form, and the party lookup fills in the party's contact and credit fields.
' btnsubmit checks permission, writes back only the party and consignor details, then rebuilds
' PrintSalegrid through Print_Sale and starts printing by clicking btnPrint. Printing goes through
' a PrintDialog, after which Printbill sets up the page and opens the preview. BeginPrint resets
' PageNumber and RecordIndex so each print or preview pass starts from the first page and record.
' The steps share state through the form's controls and fields such as newparty.
Imports System.Drawing.Printing

Partial Public Class ChallanEntryEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this runs on LostFocus and is also called directly from btnshow. It finds
    ''' the party by name within the company in txtofficeid, fills the contact fields, and derives
    ''' the available credit as CreditAmount minus outstanding, where outstanding is the sum of
    ''' grand totals less the sums of paid and discount. Example: credit 50000, grand 30000, paid
    ''' 20000, discount 1000 gives outstanding 9000 and available 41000.
    ''' </summary>
    Private Sub cmbpartyid_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbpartyid.LostFocus
        Dim DTC As DataTable
        Dim DA As DataTable, AvailableAmount As Double, PAMT As Double, SQL As String


        ' The count query runs first so that DA.Rows(0) below is known to exist.
        If cmbpartyid.Text <> "" And db.SelectData("Select count(SellerPartyID) from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & txtofficeid.Text) > 0 Then
            ' Long.Parse with the invariant culture throws if txtofficeid does not hold a whole
            ' number.
            DA = cmn.load_datatable("Select * from SellerPartyMaster where Partyname ='" & Replace(cmbpartyid.Text, "'", "''") & "' and Companyid=" & Long.Parse(txtofficeid.Text, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture))
            ' The selected value is set to the party ID because the credit-limit and receipt
            ' queries below filter on it.
            cmbpartyid.SelectedValue = DA.Rows(0)("SellerPartyID").ToString
            txtpartyaddress.Text = DA.Rows(0)("PartyAddress").ToString
            txtcontactno.Text = DA.Rows(0)("PartyContactNo").ToString
            txtmobileno.Text = DA.Rows(0)("PartyMobileNo").ToString
            txtvatno.Text = DA.Rows(0)("PartyVatNo").ToString
            txtcstno.Text = DA.Rows(0)("PartyCSTNo").ToString

            ' When a credit-limit row exists, the credit fields become read-only and
            ' right-aligned. Otherwise the user may type a limit in.
            If db.SelectData("Select count(SellerPartyID) from SellerCreditLimit where SellerPartyID=" & cmbpartyid.SelectedValue) > 0 Then
                DTC = cmn.load_datatable("Select CreditAmount, CreditDays from SellerCreditLimit where SellerPartyID=" & cmbpartyid.SelectedValue)
                txtcreditamt.ReadOnly = True
                txtcreditdays.ReadOnly = True
                txtavailamt.ReadOnly = True
                txtcreditamt.TextAlign = HorizontalAlignment.Right
                txtcreditdays.TextAlign = HorizontalAlignment.Right
                txtavailamt.TextAlign = HorizontalAlignment.Right

                txtcreditamt.Text = Format(Val(DTC.Rows(0)("CreditAmount").ToString), "0.00")
                txtcreditdays.Text = DTC.Rows(0)("CreditDays").ToString
                ' Sums over every receipt row of this party.
                SQL = "SELECT Sum(GrandtotalAmount) AS SumOfGrandtotalAmount, Sum(PaidAmount) AS SumOfPaidAmount, Sum(DiscountAmt) AS SumOfDiscountAmt, Sum(BalanceAmount) AS SumOfBalanceAmount"
                SQL = SQL & " FROM ReceiptTable WHERE SellerPartyid =" & cmbpartyid.SelectedValue
                DA = cmn.load_datatable(SQL)

                ' With no receipts the sums are null, ToString gives an empty string and Val
                ' returns 0, so PAMT is 0 and the full credit amount shows as available.
                PAMT = Val(DA.Rows(0)("SumOfGrandtotalAmount").ToString) - (Val(DA.Rows(0)("SumOfPaidAmount").ToString) + Val(DA.Rows(0)("SumOfDiscountAmt").ToString))

                AvailableAmount = Val(DTC.Rows(0)("CreditAmount").ToString) - PAMT

                txtavailamt.Text = Format(Val(AvailableAmount), "0.00")
            Else
                ' No credit limit on record: the amount and days are cleared and made editable,
                ' and the available amount shows 0.00.
                txtcreditamt.Text = ""
                txtcreditdays.Text = ""
                txtavailamt.Text = Format(Val(0), "0.00")
                txtcreditamt.ReadOnly = False
                txtcreditdays.ReadOnly = False
                txtavailamt.ReadOnly = True
            End If
        Else
            ' Unknown or empty party name: newparty is set to -1. The address and number fields
            ' keep whatever they already held.
            txtavailamt.Text = Format(Val(0), "0.00")
            txtcreditamt.ReadOnly = False
            txtcreditdays.ReadOnly = False
            txtavailamt.ReadOnly = True
            newparty = -1
        End If

    End Sub

    ''' <summary>
    ''' The bill VAT combo and its label are shown only while the box is ticked. Unticking also
    ''' resets the combo's selected value to 0.
    ''' </summary>
    Private Sub chkynbillvat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkynbillvat.CheckedChanged
        If chkynbillvat.Checked = True Then
            Label29.Visible = True
            cmbbillvatid.Visible = True
            cmbbillvatid.Focus()
        Else
            Label29.Visible = False
            cmbbillvatid.Visible = False
            cmbbillvatid.SelectedValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected challan. A challan number listed in CancelledRecords loads nothing and
    ''' shows no message. Dates come back from the query as dd/MM/yyyy text.
    ''' </summary>
    Private Sub btnshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshow.Click
        Dim n As Integer
        Dim MSQL As String
        Dim DT, DT1 As DataTable
        Dim sno As String

        If cmbchallanid.Text <> "" Then
            Dim CHKDATA As String
            CHKDATA = ""
            CHKDATA = "select count(CancelID) from CancelledRecords where Chall_Sale_No='" & Replace(cmbchallanid.Text, "'", "''") & "'"
            If db.SelectData(CHKDATA) = 0 Then

                MSQL = "SELECT ChallanTableMain.ChallanID, ChallanNumb, Format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, CompanyID, SellerPartyID, TotalSaleAmount, DiscountAmount, "
                MSQL = MSQL & " YNBillVat, BillVATID, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount, OrderNo, Format(OrderDate,""dd/MM/yyyy"") as OrderDate1, "
                MSQL = MSQL & " DespatchedThru, Format(DespatchedOn,""dd/MM/yyyy"") as DespatchedOn1, DriverName, Disclaimer, WarrantyClause"
                MSQL = MSQL & " FROM ChallanTableMain INNER JOIN ChallanTableConsignorDetails ON ChallanTableMain.ChallanID = ChallanTableConsignorDetails.ChallanID"

                MSQL = MSQL & " where ChallanTableMain.ChallanID=" & cmbchallanid.SelectedValue

                DT = cmn.load_datatable(MSQL)

                If DT.Rows.Count > 0 Then

                    dtsaledate.Text = DT.Rows(0)("ChallanDate1").ToString
                    cmbpartyid.SelectedValue = DT.Rows(0)("SellerPartyID").ToString
                    cmbpartyid.Text = db.getPartyName(DT.Rows(0)("SellerPartyID").ToString, 1)
                    ' Called explicitly because setting SelectedValue in code does not raise
                    ' LostFocus, so the party details and credit figures would otherwise stay
                    ' stale.
                    Call cmbpartyid_SelectedIndexChanged(Nothing, e)

                    txtorderno.Text = DT.Rows(0)("OrderNo").ToString
                    dtorderdate.Text = DT.Rows(0)("OrderDate1").ToString
                    txtdespatchedthru.Text = DT.Rows(0)("DespatchedThru").ToString
                    dtdespatcheddate.Text = DT.Rows(0)("DespatchedOn1").ToString
                    txtdrivername.Text = DT.Rows(0)("DriverName").ToString
                    txtdisclaimer.Text = DT.Rows(0)("Disclaimer").ToString
                    txtdisclaimer_TextChanged(Nothing, e)
                    txtwarranty.Text = DT.Rows(0)("WarrantyClause").ToString
                    txtwarranty_TextChanged(Nothing, e)

                    txtsaletotalvalue.Text = DT.Rows(0)("TotalSaleAmount").ToString
                    txtdiscountamt.Text = DT.Rows(0)("DiscountAmount").ToString

                    ' Convert.ToBoolean accepts "True" or "False" text and throws on other text.
                    chkynbillvat.Checked = IIf(Convert.ToBoolean(DT.Rows(0)("YNBillVat").ToString), True, False)
                    cmbbillvatid.SelectedValue = DT.Rows(0)("BillVATID").ToString
                    ' Runs after SelectedValue is set. If the box is unticked, the handler resets
                    ' the value to 0. If it is ticked, the next line overwrites the shown text
                    ' with the percentage.
                    chkynbillvat_CheckedChanged(Nothing, e)
                    cmbbillvatid.Text = db.getvatperc(DT.Rows(0)("BillVATID").ToString) & " %"
                    txtbillvatamt.Text = DT.Rows(0)("BillVatAmount").ToString

                    txtpayableamt.Text = DT.Rows(0)("GrandtotalAmount").ToString
                    txtamountpaid.Text = DT.Rows(0)("PaidAmount").ToString
                    txtbalanceamt.Text = DT.Rows(0)("BalanceAmount").ToString

                    sno = "SELECT ChallanID, SLno, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, YNVat, VATID, VatAmount, TotalSalePrice, Description"
                    sno = sno & " FROM ChallanTableDetail where ChallanID=" & DT.Rows(0)("ChallanID").ToString & " order by SLNO"
                    DT1 = cmn.load_datatable(sno)

                    ' sno is a String used as a counter. "0" + 1 evaluates to 1 through VB's
                    ' implicit conversion and is stored back as "1", so the rows are numbered 1,
                    ' 2, 3.
                    sno = 0
                    DataGridView.Rows.Clear()
                    For n = 0 To DT1.Rows.Count - 1


                        ' Dim str(20) creates 21 slots (0 to 20). Only 0 to 7 and 17 are filled
                        ' and the rest stay Nothing; slot 17 carries the line's CompanyID.
                        Dim str(20) As String

                        sno = sno + 1
                        str(0) = sno
                        str(1) = db.getGodown(DT1.Rows(n)("GodownID").ToString)
                        str(2) = db.getProductName(DT1.Rows(n)("GroupID").ToString, DT1.Rows(n)("ProductCompanyID").ToString, DT1.Rows(n)("ProductID").ToString, DT1.Rows(n)("ProductItemID").ToString)
                        str(3) = DT1.Rows(n)("Quantity").ToString
                        str(4) = DT1.Rows(n)("UnitPrice").ToString
                        str(5) = IIf(CBool(DT1.Rows(n)("YNVat").ToString), "Yes", "No")
                        str(6) = db.getvatperc(DT1.Rows(n)("VATID").ToString)
                        str(7) = DT1.Rows(n)("TotalSalePrice").ToString
                        str(17) = DT1.Rows(n)("CompanyID").ToString
                        DataGridView.Rows.Add(str)

                    Next


                Else
                    ' The challan ID matched no row of the header joined with consignor details,
                    ' so the form is reset through btncancel.
                    MsgBox("Challan Number Not Found")
                    Call btncancel_Click(Nothing, e)
                End If

            End If

        Else

            MsgBox("Challan Number Not Selected")
        End If


    End Sub

    Private Sub CLOSEALTCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLOSEALTCToolStripMenuItem.Click
        Call btnclose_Click(Nothing, e)
    End Sub

    Private Sub SUBMITCRTLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBMITCRTLSToolStripMenuItem.Click
        Call btnsubmit_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Permission right 2 must return -1 to proceed. Only party details and consignor fields are
    ''' saved here, not amounts or lines. Whichever branch runs, btncancel resets the form at the
    ''' end, even after btnclose on the denied path.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click


        If db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Then

            db.updtsellerparty(cmbpartyid.SelectedValue, cmbpartyid.Text, txtpartyaddress.Text, txtcontactno.Text, txtmobileno.Text, txtvatno.Text, txtcstno.Text)


            Dim retval As Integer
            retval = 0

            ' A return value of 0 is treated as success and any other value as failure.
            retval = db.UpdtChallanConsignor(cmbchallanid.SelectedValue, txtorderno.Text, dtorderdate.Text, txtdespatchedthru.Text, dtdespatcheddate.Text, txtdrivername.Text, txtdisclaimer.Text, txtwarranty.Text)

            If retval = 0 Then
                MsgBox("Challan Details Updated Successfully")
                PrintSalegrid.Rows.Clear()
                ' PerformClick raises Click only when the button can be selected, which needs it
                ' visible. So btnPrint is shown just long enough to trigger printing and then
                ' hidden again.
                btnPrint.Visible = True
                Call Print_Sale(cmbpartyid.SelectedValue, cmbchallanid.Text)
                btnPrint.PerformClick()
                btnPrint.Visible = False
            Else
                MsgBox("Error in saving Challan Entry")
            End If

        Else
            MsgBox("You Do Not Have the Requisite Permission", vbInformation, "Trader")
            Call btnclose_Click(Nothing, e)
        End If
        Call btncancel_Click(Nothing, e)
    End Sub

    ''' <summary>
    ''' Rebuilds PrintSalegrid from the header joined with detail rows, matched on party and challan
    ''' number and ordered by SLno. It also refreshes the date and amount boxes from the first row.
    ''' With no rows, the grid and boxes are left untouched.
    ''' </summary>
    Private Sub Print_Sale(ByVal partyid As Int32, ByVal cshmemo As String)


        Dim SQL As String
        SQL = "SELECT ChallanNumb, Format(ChallanDate,""dd/MM/yyyy"") as ChallanDate1, SellerPartyID, TotalSaleAmount, DiscountAmount, OfferDiscountAmount, "
        SQL = SQL & " GrandtotalAmount, PaidAmount, BalanceAmount, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice,"
        SQL = SQL & " YNVat, VATID, VatAmount, TotalSalePrice, Description, OfferSettingsID"
        SQL = SQL & " FROM ChallanTableMain INNER JOIN ChallanTableDetail ON ChallanTableMain.ChallanID = ChallanTableDetail.ChallanID"
        SQL = SQL & " where SellerPartyID=" & partyid & " and ChallanNumb='" & Replace(cshmemo, "'", "''") & "'"
        SQL = SQL & " Order by SLno"

        Dim DA As DataTable
        DA = cmn.load_datatable(SQL)

        If DA.Rows.Count > 0 Then

            PrintSalegrid.Rows.Clear()

            dtsaledate.Text = DA.Rows(0)("ChallanDate1").ToString

            txtsaletotalvalue.Text = DA.Rows(0)("TotalSaleAmount").ToString
            txtdiscountamt.Text = DA.Rows(0)("DiscountAmount").ToString
            txtdiscOfferamt.Text = DA.Rows(0)("OfferDiscountAmount").ToString
            txtpayableamt.Text = DA.Rows(0)("GrandtotalAmount").ToString
            txtamountpaid.Text = DA.Rows(0)("PaidAmount").ToString
            txtbalanceamt.Text = DA.Rows(0)("BalanceAmount").ToString

            Dim sno As String
            Dim lnoffer As Integer
            Dim maxloopnos As Integer

            maxloopnos = DA.Rows.Count - 1
            lnoffer = 0

            Dim j As Integer
            sno = 0
            For j = 0 To DA.Rows.Count - 1
                Dim str(20) As String
                sno = sno + 1
                ' The last row is always added as a plain line because there is no next row to
                ' look ahead to.
                If j = maxloopnos Then
                    str(0) = sno
                    str(1) = db.getProductName(DA.Rows(j)("GroupID").ToString, DA.Rows(j)("ProductCompanyID").ToString, DA.Rows(j)("ProductID").ToString, DA.Rows(j)("ProductItemID").ToString)
                    str(2) = DA.Rows(j)("Quantity").ToString
                    str(3) = DA.Rows(j)("UnitPrice").ToString
                    str(4) = IIf(CBool(DA.Rows(j)("YNVat").ToString), "Yes", "No")
                    str(5) = db.getvatperc(DA.Rows(j)("VATID").ToString)
                    str(6) = DA.Rows(j)("VatAmount").ToString
                    str(7) = DA.Rows(j)("TotalSalePrice").ToString
                    PrintSalegrid.Rows.Add(str)
                Else

                    ' Looks one row ahead. When the next row's Description is the "ZZZZZ" marker,
                    ' this row is added followed by a single "Offers :" heading row, and lnoffer
                    ' stops any second heading. Example: for rows A, B and C with only C marked,
                    ' the grid becomes 1 A, 2 B, Offers :, 3 C. If the very first row is the one
                    ' marked, no heading precedes it.
                    If DA.Rows(j + 1)("Description").ToString = "ZZZZZ" And lnoffer = 0 Then
                        str(0) = sno
                        str(1) = db.getProductName(DA.Rows(j)("GroupID").ToString, DA.Rows(j)("ProductCompanyID").ToString, DA.Rows(j)("ProductID").ToString, DA.Rows(j)("ProductItemID").ToString)
                        str(2) = DA.Rows(j)("Quantity").ToString
                        str(3) = DA.Rows(j)("UnitPrice").ToString
                        str(4) = IIf(CBool(DA.Rows(j)("YNVat").ToString), "Yes", "No")
                        str(5) = db.getvatperc(DA.Rows(j)("VATID").ToString)
                        str(6) = DA.Rows(j)("VatAmount").ToString
                        str(7) = DA.Rows(j)("TotalSalePrice").ToString
                        PrintSalegrid.Rows.Add(str)
                        Dim str1(20) As String
                        ' The heading row takes no serial number, so the item numbering runs on
                        ' unbroken after it.
                        str1(0) = ""
                        str1(1) = "Offers :"

                        str1(2) = ""
                        str1(3) = ""
                        str1(4) = ""
                        str1(5) = ""
                        str1(6) = ""
                        str1(7) = ""
                        PrintSalegrid.Rows.Add(str1)

                        lnoffer = -1

                    Else

                        str(0) = sno
                        str(1) = db.getProductName(DA.Rows(j)("GroupID").ToString, DA.Rows(j)("ProductCompanyID").ToString, DA.Rows(j)("ProductID").ToString, DA.Rows(j)("ProductItemID").ToString)
                        str(2) = DA.Rows(j)("Quantity").ToString
                        str(3) = DA.Rows(j)("UnitPrice").ToString
                        str(4) = IIf(CBool(DA.Rows(j)("YNVat").ToString), "Yes", "No")
                        str(5) = db.getvatperc(DA.Rows(j)("VATID").ToString)
                        str(6) = DA.Rows(j)("VatAmount").ToString
                        str(7) = DA.Rows(j)("TotalSalePrice").ToString
                        PrintSalegrid.Rows.Add(str)

                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' The dialog and the preview share Pdcreport, and AllowSomePages lets the user choose a page
    ''' range. Only OK continues, and it opens the preview through Printbill rather than printing
    ''' directly.
    ''' </summary>
    Private Sub BTNPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim prtdial As New PrintDialog
        prtdial.Document = Pdcreport
        dlgPreview.Document = Pdcreport
        prtdial.AllowSomePages = True
        prtdial.Document = Pdcreport
        Dim LRESULT As DialogResult = prtdial.ShowDialog
        If LRESULT = Windows.Forms.DialogResult.OK Then
            Call Printbill(Nothing, e)
        End If

    End Sub

    ''' <summary>
    ''' BeginPrint fires at the start of every print job, including each preview render, so
    ''' pagination restarts from the first page and record.
    ''' </summary>
    Private Sub pdcReport_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Pdcreport.BeginPrint
        PageNumber = 0
        RecordIndex = 0

    End Sub

    Private Sub Printbill(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' PaperSize and Margins use hundredths of an inch, so the page is 8.5 by 10 inches with
        ' 0.3-inch side margins and 0.25-inch top and bottom margins.
        Pdcreport.DefaultPageSettings.PaperSize = New PaperSize("Custom", 850, 1000)
        Pdcreport.DefaultPageSettings.Margins = New Margins(30, 30, 25, 25)

        dlgPreview.FindForm.WindowState = FormWindowState.Maximized
        ' Zoom 1 shows the preview at 100 percent.
        dlgPreview.PrintPreviewControl.Zoom = 1
        dlgPreview.ShowDialog()

    End Sub
End Class
