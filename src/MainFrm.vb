' Serves as the main menu window after login. On load it sets the title, writes the current user's
' short-date registry format and shows the login name. It then runs a trial-period check against
' Locktable and CompanyMaster through clsDB, which can reset the data, quit, close, or warn as the
' period nears its end. The user id and company id arrive through PassedText and PassedcompText,
' which copy them into txtUsrId and txtcompid, where every menu handler reads them back and hands
' them to the next form. Most handlers create a form, pass both ids, hide this form and show the
' new one modally. DeleteTablesToolStripMenuItem_Click resets the database, and the load check
' also calls it when no lock row exists.
Imports System.Data.SqlClient
Imports Microsoft.Win32


Public Class MainFrm

    Dim cmn As New clsComn
    ''' <summary>
    ''' Single clsDB instance through which every query here runs; SelectData is used for reads,
    ''' updates and deletes alike, and its return value is used only for the reads.
    ''' </summary>
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Private _PassedCompText As String
    Private _passedText As String
    ''' <summary>
    ''' WinForms reads this when the window handle is created, so the extra class-style bit takes
    ''' effect only at creation; starting from MyBase.CreateParams keeps the styles the base form
    ''' already sets and only adds one bit.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Setting this also copies the id into txtUsrId, which MainFrm_Load and every menu handler
    ''' read. It has to be set before the form is shown, because Load uses txtUsrId both for the
    ''' login-name lookup and for deciding which menu items stay visible.
    ''' </summary>
    Property PassedText() As String
        Get
            Return _passedText
        End Get
        Set(ByVal value As String)
            _passedText = value
            Me.txtUsrId.Text = _passedText
        End Set
    End Property
    ''' <summary>
    ''' Mirrors the value into txtcompid the same way; this form never uses the company id in its
    ''' own logic and only forwards it to each form it opens.
    ''' </summary>
    Property PassedcompText() As String
        Get
            Return _PassedCompText
        End Get
        Set(ByVal value As String)
            _PassedCompText = value
            Me.txtcompid.Text = _PassedCompText
        End Set
    End Property

    ''' <summary>
    ''' Runs once when the form is first shown, and the order of its steps matters. The registry
    ''' date format is written before any date string is built. The lock row is created or reset
    ''' before StartDate is read. The back-dating check may already have triggered the quit path
    ''' before the expiry check runs.
    ''' </summary>
    Private Sub MainFrm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Text = db.getheader()
        ' The login form is only hidden, so the quit handler can show the same instance again.
        Loginfrm.Hide()


        Dim srtdate As String
        Dim enddate As String

        Dim LicNum As String
        Dim strdate As Date
        Dim countdays As Integer

        Dim regKey As RegistryKey
        ' CreateSubKey opens the key or creates it, and sShortDate for the current Windows user is
        ' set to day-month-year with dashes. The Substring slicing below counts on the day at
        ' characters 0-1, the month at 3-4 and the year at 6-9, which this layout gives.
        regKey = Registry.CurrentUser.CreateSubKey("Control Panel\International")
        regKey.SetValue("sShortDate", "dd-MM-yyyy")
        regKey.Close()

        Panel1.Dock = DockStyle.Fill
        ' Val turns the id text into a number before it is joined into the SQL, so empty or
        ' non-numeric text becomes 0 and the lookup is for Loginid 0.
        txtlogname.Text = db.SelectData("Select LoginName from LoginTbl where Loginid =" & Val(txtUsrId.Text))

        ' Converting the short date string back to a Date drops the time of day, so curdate is
        ' today at midnight and the DateDiff calls below count whole days.
        Dim curdate As Date = Date.Now.ToShortDateString
        Dim currentdate As String
        curdate = Convert.ToDateTime(curdate)
        currentdate = Convert.ToString(curdate)
        ' Rebuilds the default date string as yyyy-MM-dd. For text laid out as dd-MM-yyyy followed
        ' by the time, characters 6-9 give the year, 3-4 the month and 0-1 the day. A culture with
        ' another layout would slice the wrong characters.
        currentdate = currentdate.Substring(6, 4) & "-" & currentdate.Substring(3, 2) & "-" & currentdate.Substring(0, 2)


        ' Length of the period given whenever a lock row is created; enddate becomes today plus
        ' these 15 days and stays in the default date string form, not yyyy-MM-dd.
        countdays = 15

        enddate = Convert.ToString(Convert.ToDateTime(DateAdd("d", countdays, curdate)))

        ' Four outcomes in the branches below. Lock rows with LicenseNo "Demo" change nothing.
        ' Lock rows with an empty LicenseNo mark the company as Demo and add a lock row. Lock rows
        ' with any other LicenseNo also change nothing. No lock rows at all wipe the data first,
        ' then mark Demo and add a lock row.
        srtdate = "Select count(*) from Locktable"
        If db.SelectData(srtdate) > 0 Then
            LicNum = db.SelectData("Select LicenseNo from CompanyMaster")

            If LicNum = "Demo" Then

            ElseIf LicNum = "" Then
                db.SelectData("Update CompanyMaster set LicenseNo='Demo'")
                ' Arguments are today as yyyy-MM-dd, today plus countdays as the default date
                ' string, and today as yyyy-MM-dd again.
                db.insrtLockTable(currentdate, enddate, currentdate)
            Else

            End If

        Else
            ' DeleteTables clears LockTable and sets LicenseNo to empty, then ends by calling the
            ' quit handler, which closes this form and shows the login form. The two statements
            ' after it still run before Load carries on, so the Demo marker and a fresh lock row
            ' are written anyway.
            DeleteTablesToolStripMenuItem_Click(Nothing, e)
            db.SelectData("Update CompanyMaster set LicenseNo='Demo'")
            db.insrtLockTable(currentdate, enddate, currentdate)
        End If

        Dim startdate As Date
        ' The query formats StartDate as dd/MM/yyyy text, and the result is converted to Date
        ' implicitly using the current culture.
        startdate = db.SelectData("Select format(StartDate,""dd/MM/yyyy"") as StartDate1 from Locktable")
        ' DateDiff(Day, startdate, curdate) is today minus StartDate in days. Zero or more means
        ' the clock is not earlier than the stored start, and the lock table receives today's
        ' date. If StartDate lies 3 days after today, the result is -3, so the user is told and
        ' the quit handler runs.
        If (DateDiff(DateInterval.Day, startdate, curdate) >= 0) Then
            Dim curdate1 As String
            curdate1 = Convert.ToString(curdate)
            ' Same yyyy-MM-dd slicing as currentdate above, and it relies on the same string
            ' layout.
            curdate1 = curdate1.Substring(6, 4) & "-" & curdate1.Substring(3, 2) & "-" & curdate1.Substring(0, 2)
            db.updtlocktable(curdate1)

        Else
            MsgBox("Cannot Back Date the System", MsgBoxStyle.Information, "Trader")
            QUITToolStripMenuItem_Click(Nothing, e)


        End If
        ' Both dates are read again after updtlocktable so that any change it made is reflected in
        ' the day count.
        strdate = db.SelectData("Select format(LastDate,""dd/MM/yyyy"") as LastDate1  from Locktable")
        startdate = db.SelectData("Select format(StartDate,""dd/MM/yyyy"") as StartDate1 from Locktable")
        ' enddate is reused to hold LastDate minus StartDate in whole days, as text. A LastDate 10
        ' days after StartDate gives "10", which lands in the warning band. One 2 days before
        ' StartDate gives "-2", and the form closes.
        enddate = Convert.ToString(DateDiff(DateInterval.Day, startdate, strdate))

        ' Three bands: below 0 reports expiry and closes this form, 0 through 15 warns with the
        ' day count, and above 15 shows nothing. Header tags 2, 3 and 4 from clsDB fill the
        ' contact, phone and email slots of both messages.
        If Val(enddate) < 0 Then
            MsgBox("Software Expired. Contact :" + db.getHeadertag(2) + ",  Phone :" + db.getHeadertag(3) + ",  email :" + db.getHeadertag(4))
            Me.Close()
        ElseIf Val(enddate) <= 15 Then
            MsgBox("Software is going to Expire in :" + enddate + " Days. Contact :" + db.getHeadertag(2) + ",  Phone :" + db.getHeadertag(3) + ",  email :" + db.getHeadertag(4))
        Else


        End If

        ' txtUsrId.Text is converted implicitly to Integer for the parameter; text that is not a
        ' number raises a conversion error here rather than inside Menu_OFFON.
        Menu_OFFON(txtUsrId.Text)

    End Sub



    ''' <summary>
    ''' Only user id 1 keeps the full menu. Any other id hides five items: the users menu and the
    ''' report-category, daily, profit-and-loss and cancelled-report items. Hidden items stay hidden
    ''' for the life of this form, because nothing here makes them visible again.
    ''' </summary>
    Private Sub Menu_OFFON(ByVal usrid As Integer)
        If usrid = 1 Then
        Else
            USERSToolStripMenuItem.Visible = False
            UPDATEREPORTCATEGORYToolStripMenuItem.Visible = False
            DailyReportToolStripMenuItem.Visible = False
            PROFITANDLOSSStatementToolStripMenuItem.Visible = False
            CancelledReportsToolStripMenuItem.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Closes this form before showing the login form. The back-dating check and DeleteTables reuse
    ''' this handler as their exit path and pass Nothing as the sender.
    ''' </summary>
    Private Sub QUITToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QUITToolStripMenuItem.Click
        Me.Close()
        Loginfrm.Show()
    End Sub


    ''' <summary>
    ''' Same navigation pattern as the form-opening handlers below. A new form instance is made on
    ''' each click, so no state carries over between openings. Both ids are copied from the text
    ''' boxes, this form is hidden, and the new form is centred and shown modally. ShowDialog blocks
    ''' until the new form closes, and nothing in this class shows MainFrm again afterwards.
    ''' </summary>
    Private Sub ABOUTToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ABOUTToolStripMenuItem.Click
        Dim AbtFrm As New Aboutus
        AbtFrm.PassedText = txtUsrId.Text
        AbtFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        AbtFrm.StartPosition = FormStartPosition.CenterScreen
        AbtFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The user-creation form receives the logged-in id and company id the same way as every other
    ''' form opened here.
    ''' </summary>
    Private Sub CREATEUSERToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CREATEUSERToolStripMenuItem.Click
        Dim CrUserFrm As New CreateUsers
        CrUserFrm.PassedText = txtUsrId.Text
        CrUserFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        CrUserFrm.StartPosition = FormStartPosition.CenterScreen
        CrUserFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' The permission form receives the current ids through the same two properties before it is
    ''' shown.
    ''' </summary>
    Private Sub ALLOWPERMISSIONToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ALLOWPERMISSIONToolStripMenuItem.Click
        Dim Perm As New Allowpermission
        Perm.PassedText = txtUsrId.Text
        Perm.PassedcompText = txtcompid.Text
        Me.Hide()
        Perm.StartPosition = FormStartPosition.CenterScreen
        Perm.ShowDialog()
    End Sub
    Private Sub CHANGEPASSWORDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CHANGEPASSWORDToolStripMenuItem.Click
        Dim Chng As New ChangePaswd
        Chng.PassedText = txtUsrId.Text
        Chng.PassedcompText = txtcompid.Text
        Me.Hide()
        Chng.StartPosition = FormStartPosition.CenterScreen
        Chng.ShowDialog()

    End Sub


    Private Sub UPDATEVATToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UPDATEVATToolStripMenuItem.Click
        Dim VatFrm As New VatMaster
        VatFrm.PassedText = txtUsrId.Text
        VatFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        VatFrm.StartPosition = FormStartPosition.CenterScreen
        VatFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The form opened from this item is GodownMaster.
    ''' </summary>
    Private Sub EnterInitialRateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnterInitialRateToolStripMenuItem.Click

        Dim GodownFrm As New GodownMaster
        GodownFrm.PassedText = txtUsrId.Text
        GodownFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        GodownFrm.StartPosition = FormStartPosition.CenterScreen
        GodownFrm.ShowDialog()
    End Sub


    ''' <summary>
    ''' The form opened from this item is ProductMaster.
    ''' </summary>
    Private Sub GROUPMASTERToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GROUPMASTERToolStripMenuItem.Click


        Dim PrdFrm As New ProductMaster
        PrdFrm.PassedText = txtUsrId.Text
        PrdFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        PrdFrm.StartPosition = FormStartPosition.CenterScreen
        PrdFrm.ShowDialog()


    End Sub


    Private Sub COMPANYDETAILSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles COMPANYDETAILSToolStripMenuItem.Click
        Dim Cmpdet As New CompanyDetails
        Cmpdet.PassedText = txtUsrId.Text
        Cmpdet.PassedcompText = txtcompid.Text
        Me.Hide()
        Cmpdet.StartPosition = FormStartPosition.CenterScreen
        Cmpdet.ShowDialog()
    End Sub

    ''' <summary>
    ''' CreditLimitUpdate gets both ids before ShowDialog, like the other forms.
    ''' </summary>
    Private Sub UPDATESELLERCREDITLIMITToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UPDATESELLERCREDITLIMITToolStripMenuItem.Click
        Dim CrUpdtFrm As New CreditLimitUpdate
        CrUpdtFrm.PassedText = txtUsrId.Text
        CrUpdtFrm.PassedcompText = txtcompid.Text
        Me.Hide()
        CrUpdtFrm.StartPosition = FormStartPosition.CenterScreen
        CrUpdtFrm.ShowDialog()
    End Sub

    Private Sub CREATEBUNDLEPACKAGESETTINGToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CREATEBUNDLEPACKAGESETTINGToolStripMenuItem.Click
        ' The form opened from this item is OfferForm.
        Dim bundlefrm As New OfferForm
        bundlefrm.PassedText = txtUsrId.Text
        bundlefrm.PassedcompText = txtcompid.Text
        Me.Hide()
        bundlefrm.StartPosition = FormStartPosition.CenterScreen
        bundlefrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reachable only when the logged-in id is 1, because Menu_OFFON hides this item for any other
    ''' id.
    ''' </summary>
    Private Sub UPDATEREPORTCATEGORYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UPDATEREPORTCATEGORYToolStripMenuItem.Click
        Dim updatrpt As New UpdtReportgroup
        updatrpt.PassedText = txtUsrId.Text
        updatrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        updatrpt.StartPosition = FormStartPosition.CenterScreen
        updatrpt.ShowDialog()
    End Sub

    Private Sub SETPARAMETERSETTINGToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SETPARAMETERSETTINGToolStripMenuItem.Click
        Dim setpartrt As New ParamterMaster
        setpartrt.PassedText = txtUsrId.Text
        setpartrt.PassedcompText = txtcompid.Text
        Me.Hide()
        setpartrt.StartPosition = FormStartPosition.CenterScreen
        setpartrt.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens PurchaseEntryAdd; the ids must be assigned before ShowDialog, since the new form loads
    ''' only when it is shown.
    ''' </summary>
    Private Sub ADDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ADDToolStripMenuItem.Click
        Dim adrs As New PurchaseEntryAdd
        adrs.PassedText = txtUsrId.Text
        adrs.PassedcompText = txtcompid.Text
        Me.Hide()
        adrs.StartPosition = FormStartPosition.CenterScreen
        adrs.ShowDialog()
    End Sub

    Private Sub PURCHASERETURNToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PURCHASERETURNToolStripMenuItem.Click
        Dim Purhas_Refund As New PurchaseRefund
        Purhas_Refund.PassedText = txtUsrId.Text
        Purhas_Refund.PassedcompText = txtcompid.Text
        Me.Hide()
        Purhas_Refund.StartPosition = FormStartPosition.CenterScreen
        Purhas_Refund.ShowDialog()
    End Sub

    Private Sub EDITToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim Chln_edit As New ChallanEntryEdit
        Chln_edit.PassedText = txtUsrId.Text
        Chln_edit.PassedcompText = txtcompid.Text
        Me.Hide()
        Chln_edit.StartPosition = FormStartPosition.CenterScreen
        Chln_edit.ShowDialog()
    End Sub

    ''' <summary>
    ''' The local name adrs is reused across several handlers, and each one is a separate local
    ''' holding a different form type.
    ''' </summary>
    Private Sub DAMAGEENTRYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DAMAGEENTRYToolStripMenuItem.Click
        Dim adrs As New DamageItemAdd
        adrs.PassedText = txtUsrId.Text
        adrs.PassedcompText = txtcompid.Text
        Me.Hide()
        adrs.StartPosition = FormStartPosition.CenterScreen
        adrs.ShowDialog()
    End Sub

    Private Sub GODOWNTRANSFERToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GODOWNTRANSFERToolStripMenuItem.Click
        Dim adrs As New GodownTransfer
        adrs.PassedText = txtUsrId.Text
        adrs.PassedcompText = txtcompid.Text
        Me.Hide()
        adrs.StartPosition = FormStartPosition.CenterScreen
        adrs.ShowDialog()
    End Sub

    ''' <summary>
    ''' This numbered menu item is a separate control from the purchase ADD item, and it opens the
    ''' sale-entry form.
    ''' </summary>
    Private Sub ADDToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ADDToolStripMenuItem3.Click
        Dim Sales_Add As New SaleEntryAdd
        Sales_Add.PassedText = txtUsrId.Text
        Sales_Add.PassedcompText = txtcompid.Text
        Me.Hide()
        Sales_Add.StartPosition = FormStartPosition.CenterScreen
        Sales_Add.ShowDialog()
    End Sub
    Private Sub CANCELToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles CANCELToolStripMenuItem2.Click
        Dim Sales_cancel As New SaleEntryCanceled
        Sales_cancel.PassedText = txtUsrId.Text
        Sales_cancel.PassedcompText = txtcompid.Text
        Me.Hide()
        Sales_cancel.StartPosition = FormStartPosition.CenterScreen
        Sales_cancel.ShowDialog()
    End Sub
    ''' <summary>
    ''' This numbered ADD item opens the challan-creation form, not a sale or purchase form.
    ''' </summary>
    Private Sub ADDToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ADDToolStripMenuItem4.Click
        Dim chln_Add As New ChallanEntryCreate
        chln_Add.PassedText = txtUsrId.Text
        chln_Add.PassedcompText = txtcompid.Text
        Me.Hide()
        chln_Add.StartPosition = FormStartPosition.CenterScreen
        chln_Add.ShowDialog()
    End Sub
    Private Sub CANCELToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles CANCELToolStripMenuItem3.Click
        Dim chln_Cancel As New ChallanCancel
        chln_Cancel.PassedText = txtUsrId.Text
        chln_Cancel.PassedcompText = txtcompid.Text
        Me.Hide()
        chln_Cancel.StartPosition = FormStartPosition.CenterScreen
        chln_Cancel.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens CreateSale_Challan with the same two ids; the numbered item name is what its Handles
    ''' clause binds to.
    ''' </summary>
    Private Sub CREATESALEFROMCHALLANToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CREATESALEFROMCHALLANToolStripMenuItem1.Click
        Dim ADDSl_chln As New CreateSale_Challan
        ADDSl_chln.PassedText = txtUsrId.Text
        ADDSl_chln.PassedcompText = txtcompid.Text
        Me.Hide()
        ADDSl_chln.StartPosition = FormStartPosition.CenterScreen
        ADDSl_chln.ShowDialog()
    End Sub

    Private Sub RETURNToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RETURNToolStripMenuItem.Click
        Dim SaleRtn As New Salereturn
        SaleRtn.PassedText = txtUsrId.Text
        SaleRtn.PassedcompText = txtcompid.Text
        Me.Hide()
        SaleRtn.StartPosition = FormStartPosition.CenterScreen
        SaleRtn.ShowDialog()
    End Sub

    Private Sub RECEUTPSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RECEUTPSToolStripMenuItem.Click
        Dim rcpt As New ReceiptFrm
        rcpt.PassedText = txtUsrId.Text
        rcpt.PassedcompText = txtcompid.Text
        Me.Hide()
        rcpt.StartPosition = FormStartPosition.CenterScreen
        rcpt.ShowDialog()
    End Sub

    Private Sub PAYMENTSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PAYMENTSToolStripMenuItem.Click
        Dim paymt As New PaymentFrm
        paymt.PassedText = txtUsrId.Text
        paymt.PassedcompText = txtcompid.Text
        Me.Hide()
        paymt.StartPosition = FormStartPosition.CenterScreen
        paymt.ShowDialog()
    End Sub
    Private Sub ENTERCASHOPENINGBALANCEToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ENTERCASHOPENINGBALANCEToolStripMenuItem.Click
        Dim CSHMAIN As New CashMain
        CSHMAIN.PassedText = txtUsrId.Text
        CSHMAIN.PassedcompText = txtcompid.Text
        Me.Hide()
        CSHMAIN.StartPosition = FormStartPosition.CenterScreen
        CSHMAIN.ShowDialog()
    End Sub
    Private Sub CASHTRANSACTIONToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CASHTRANSACTIONToolStripMenuItem.Click
        Dim CshBkEntry As New CashBookEntry
        CshBkEntry.PassedText = txtUsrId.Text
        CshBkEntry.PassedcompText = txtcompid.Text
        Me.Hide()
        CshBkEntry.StartPosition = FormStartPosition.CenterScreen
        CshBkEntry.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sale reprint follows the same hide-then-modal pattern, so this form stays hidden after the
    ''' reprint form closes.
    ''' </summary>
    Private Sub SaleReprintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaleReprintToolStripMenuItem.Click
        Dim slreprint As New SaleReprint
        slreprint.PassedText = txtUsrId.Text
        slreprint.PassedcompText = txtcompid.Text
        Me.Hide()
        slreprint.StartPosition = FormStartPosition.CenterScreen
        slreprint.ShowDialog()
    End Sub


    ''' <summary>
    ''' Only the handlers ending in 1 further down open stock forms; this item and the next do
    ''' nothing when clicked.
    ''' </summary>
    Private Sub StockSummaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StockSummaryToolStripMenuItem.Click

    End Sub

    Private Sub StockTransactionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StockTransactionToolStripMenuItem.Click

    End Sub

    Private Sub DamageListingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DamageListingToolStripMenuItem.Click
        Dim dmg_lst As New Damagelist
        dmg_lst.PassedText = txtUsrId.Text
        dmg_lst.PassedcompText = txtcompid.Text
        Me.Hide()
        dmg_lst.StartPosition = FormStartPosition.CenterScreen
        dmg_lst.ShowDialog()
    End Sub

    Private Sub SALELEDGERToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SALELEDGERToolStripMenuItem.Click
        Dim prtlst As New SaleLedgerFrm
        prtlst.PassedText = txtUsrId.Text
        prtlst.PassedcompText = txtcompid.Text
        Me.Hide()
        prtlst.StartPosition = FormStartPosition.CenterScreen
        prtlst.ShowDialog()
    End Sub

    Private Sub PURCHASELEDGERToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PURCHASELEDGERToolStripMenuItem.Click
        Dim prchsldg As New PurchaseLedger
        prchsldg.PassedText = txtUsrId.Text
        prchsldg.PassedcompText = txtcompid.Text
        Me.Hide()
        prchsldg.StartPosition = FormStartPosition.CenterScreen
        prchsldg.ShowDialog()
    End Sub

    ''' <summary>
    ''' GodownList receives both ids before it is centred and shown.
    ''' </summary>
    Private Sub GodownLIstToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GodownLIstToolStripMenuItem.Click
        Dim gdwnlst As New GodownList
        gdwnlst.PassedText = txtUsrId.Text
        gdwnlst.PassedcompText = txtcompid.Text
        Me.Hide()
        gdwnlst.StartPosition = FormStartPosition.CenterScreen
        gdwnlst.ShowDialog()

    End Sub

    Private Sub SalesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalesToolStripMenuItem.Click
        Dim slrpt As New SaleReport
        slrpt.PassedText = txtUsrId.Text
        slrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        slrpt.StartPosition = FormStartPosition.CenterScreen
        slrpt.ShowDialog()
    End Sub

    Private Sub PurchaseReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PurchaseReportToolStripMenuItem.Click
        Dim prchrpt As New PurchaseReport
        prchrpt.PassedText = txtUsrId.Text
        prchrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        prchrpt.StartPosition = FormStartPosition.CenterScreen
        prchrpt.ShowDialog()
    End Sub

    Private Sub CostPriceReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CostPriceReportToolStripMenuItem.Click
        Dim costrpt As New CostPriceReport
        costrpt.PassedText = txtUsrId.Text
        costrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        costrpt.StartPosition = FormStartPosition.CenterScreen
        costrpt.ShowDialog()

    End Sub

    Private Sub SellingPriceReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SellingPriceReportToolStripMenuItem.Click
        Dim slringrpt As New SellingPriceReport
        slringrpt.PassedText = txtUsrId.Text
        slringrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        slringrpt.StartPosition = FormStartPosition.CenterScreen
        slringrpt.ShowDialog()
    End Sub

    Private Sub BenchmarkProductListingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BenchmarkProductListingToolStripMenuItem.Click
        Dim Bnchmk As New BenchMarkReport
        Bnchmk.PassedText = txtUsrId.Text
        Bnchmk.PassedcompText = txtcompid.Text
        Me.Hide()
        Bnchmk.StartPosition = FormStartPosition.CenterScreen
        Bnchmk.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reachable only for user id 1, because Menu_OFFON hides this item for everyone else.
    ''' </summary>
    Private Sub DailyReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DailyReportToolStripMenuItem.Click
        Dim DlyRpt As New DailyReport
        DlyRpt.PassedText = txtUsrId.Text
        DlyRpt.PassedcompText = txtcompid.Text
        Me.Hide()
        DlyRpt.StartPosition = FormStartPosition.CenterScreen
        DlyRpt.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reachable only for user id 1, for the same reason as the daily report item.
    ''' </summary>
    Private Sub PROFITANDLOSSStatementToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PROFITANDLOSSStatementToolStripMenuItem.Click
        Dim prflst As New ProfitLossStatement
        prflst.PassedText = txtUsrId.Text
        prflst.PassedcompText = txtcompid.Text
        Me.Hide()
        prflst.StartPosition = FormStartPosition.CenterScreen
        prflst.ShowDialog()
    End Sub

    Private Sub DAILYCASHBOOKToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DAILYCASHBOOKToolStripMenuItem.Click
        Dim dlycsb As New DailyCashBook
        dlycsb.PassedText = txtUsrId.Text
        dlycsb.PassedcompText = txtcompid.Text
        Me.Hide()
        dlycsb.StartPosition = FormStartPosition.CenterScreen
        dlycsb.ShowDialog()
    End Sub

    Private Sub CashVoucherReprintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CashVoucherReprintToolStripMenuItem.Click
        Dim Cshvchr As New CashVoucherReprint
        Cshvchr.PassedText = txtUsrId.Text
        Cshvchr.PassedcompText = txtcompid.Text
        Me.Hide()
        Cshvchr.StartPosition = FormStartPosition.CenterScreen
        Cshvchr.ShowDialog()

    End Sub

    Private Sub CashBookLedgersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CashBookLedgersToolStripMenuItem.Click
        Dim CshBkledg As New CashBookLedgers
        CshBkledg.PassedText = txtUsrId.Text
        CshBkledg.PassedcompText = txtcompid.Text
        Me.Hide()
        CshBkledg.StartPosition = FormStartPosition.CenterScreen
        CshBkledg.ShowDialog()

    End Sub

    Private Sub ReciptPaymentDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReciptPaymentDetailsToolStripMenuItem.Click
        Dim rptdtls As New ReceiptPaymentDetails
        rptdtls.PassedText = txtUsrId.Text
        rptdtls.PassedcompText = txtcompid.Text
        Me.Hide()
        rptdtls.StartPosition = FormStartPosition.CenterScreen
        rptdtls.ShowDialog()
    End Sub

    ''' <summary>
    ''' The form opened from this item is ChallanReprintGST.
    ''' </summary>
    Private Sub ChallanReprintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChallanReprintToolStripMenuItem.Click
        Dim chlnreprint As New ChallanReprintGST
        chlnreprint.PassedText = txtUsrId.Text
        chlnreprint.PassedcompText = txtcompid.Text
        Me.Hide()
        chlnreprint.StartPosition = FormStartPosition.CenterScreen
        chlnreprint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reachable only for user id 1, because Menu_OFFON hides this item otherwise.
    ''' </summary>
    Private Sub CancelledReportsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelledReportsToolStripMenuItem.Click
        Dim Cancld As New CancelledReport
        Cancld.PassedText = txtUsrId.Text
        Cancld.PassedcompText = txtcompid.Text
        Me.Hide()
        Cancld.StartPosition = FormStartPosition.CenterScreen
        Cancld.ShowDialog()
    End Sub

    Private Sub ChallansToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChallansToolStripMenuItem.Click
        Dim Chalrpt As New ChallanReport
        Chalrpt.PassedText = txtUsrId.Text
        Chalrpt.PassedcompText = txtcompid.Text
        Me.Hide()
        Chalrpt.StartPosition = FormStartPosition.CenterScreen
        Chalrpt.ShowDialog()

    End Sub

    Private Sub ChallanConvertedToSaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChallanConvertedToSaleToolStripMenuItem.Click
        Dim Chaltosl As New ChallantoSaleReport
        Chaltosl.PassedText = txtUsrId.Text
        Chaltosl.PassedcompText = txtcompid.Text
        Me.Hide()
        Chaltosl.StartPosition = FormStartPosition.CenterScreen
        Chaltosl.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns the database to a starting state. Company 1 gets placeholder details and an empty
    ''' LicenseNo, and bill and user-number counters are reset. Extra users, logins and companies
    ''' beyond id 1 are removed, and every listed master, transaction and lock table is emptied.
    ''' Because LockTable ends up empty, the next Load takes its no-rows branch, runs this reset
    ''' again and starts a new 15-day period.
    ''' </summary>
    Private Sub DeleteTablesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteTablesToolStripMenuItem.Click

        ' Id 1 is kept in the user-control, login and company tables, which matches Menu_OFFON
        ' treating user id 1 as the one with the full menu.
        db.SelectData("Delete from UserCntrlMaster where UserId >1")
        db.SelectData("Update BILLMASTER set BillNumber=1")
        ' Clearing LicenseNo here is what the Load logic later turns into "Demo" when it adds a
        ' lock row.
        db.SelectData("Update CompanyMaster set LicenseNo='' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompanyAddress='h-01' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompanyPh='033-2525252'Where CompanyID=1")
        db.SelectData("Update CompanyMaster set Email='Your Email'  Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompVAT='Your Vat No' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompCST='Your CST No' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompPAN='Your PAN No' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompGST='Your GST No' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompSTATE='' Where CompanyID=1")
        db.SelectData("Update CompanyMaster set CompSTATECODE='' Where CompanyID=1")
        ' This update has no WHERE clause, so every company row is renamed, but only CompanyID 1
        ' survives the delete below.
        db.SelectData("Update CompanyMaster set CompanyName='XYZ Company'")
        db.SelectData("Update UserNumber set Numbers=1 where ForWhom=2")
        db.SelectData("Update UserNumber set Numbers=2 where ForWhom=1")
        ' Also without a WHERE clause, so every ParameterMaster row is pointed at company 1 with
        ' the listed settings.
        db.SelectData("Update ParameterMaster set CompanyID=1, DiscountType=1, PrinterSetup=1")


        db.SelectData("delete from CompanyMaster  Where CompanyID>1")
        ' Emptying LockTable is what sends the next Load down the no-rows branch.
        db.SelectData("Delete from LockTable")
        db.SelectData("Delete from LoginTbl where Loginid >" & 1)
        db.SelectData("Delete from GodownMaster")
        db.SelectData("Delete from StockMain")
        db.SelectData("Delete from StockTransaction")
        db.SelectData("Delete from ProductMaster")
        db.SelectData("Delete from PurchasePartyMaster")
        db.SelectData("Delete from PurchaseTableDetail")
        db.SelectData("Delete from PurchaseTableMain")
        db.SelectData("Delete from PaymentTable")
        db.SelectData("Delete from PaymentDetailsTable")
        db.SelectData("Delete from ReceiptTable")
        db.SelectData("Delete from ReceiptDetailsTable")
        db.SelectData("Delete from DamageTableDetail")
        db.SelectData("Delete from DamageTableMain")
        db.SelectData("Delete from PurchaseReturnTableDetail")
        db.SelectData("Delete from PurchaseReturnTableMain")
        db.SelectData("Delete from SaleReturnTableDetail")
        db.SelectData("Delete from SaleReturnTableMain")
        db.SelectData("Delete from SaleTableDetail")
        db.SelectData("Delete from SaleTableMain")
        db.SelectData("Delete from BundleOfferSettings")
        db.SelectData("Delete from SellerPartyMaster")
        db.SelectData("Delete from SaleTableOffers")
        db.SelectData("Delete from tmpsaleBundleOffers")
        db.SelectData("Delete from SellerCreditLimit")
        db.SelectData("Delete from SaleRetTableOffers")
        db.SelectData("Delete from SellerCreditLimit")
        db.SelectData("Delete from CashMaster")
        db.SelectData("Delete from DailyCashEntryMain")
        db.SelectData("Delete from DailyCashTransaction")

        db.SelectData("delete from LedgerMaster")

        db.SelectData("delete from ChallanTableMain")
        db.SelectData("delete from ChallanTableDetail")
        db.SelectData("delete from ChallanTableConsignorDetails")
        db.SelectData("delete from CancelledRecords")

        db.SelectData("delete from TransferTableMain")
        db.SelectData("delete from TransferTableDetail")

        ' After the message the quit handler runs, so a reset always ends back at the login form.
        MsgBox("Set to Work")
        QUITToolStripMenuItem_Click(Nothing, e)

    End Sub



    ''' <summary>
    ''' Opens Stock_SummShort; this numbered item is the stock summary entry that actually opens a
    ''' form.
    ''' </summary>
    Private Sub StockSummaryToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles StockSummaryToolStripMenuItem1.Click
        Dim stR As New Stock_SummShort
        stR.PassedText = txtUsrId.Text
        stR.PassedcompText = txtcompid.Text
        Me.Hide()
        stR.StartPosition = FormStartPosition.CenterScreen
        stR.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens StockReport with both ids, the working counterpart of the empty stock transaction
    ''' handler above.
    ''' </summary>
    Private Sub StockTransactionToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles StockTransactionToolStripMenuItem1.Click
        Dim stR As New StockReport
        stR.PassedText = txtUsrId.Text
        stR.PassedcompText = txtcompid.Text
        Me.Hide()
        stR.StartPosition = FormStartPosition.CenterScreen
        stR.ShowDialog()
    End Sub

    ''' <summary>
    ''' OpeningStock is opened like the other forms, with the current user and company ids set
    ''' before ShowDialog.
    ''' </summary>
    Private Sub EnterOpeningStockToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnterOpeningStockToolStripMenuItem.Click
        Dim opstk As New OpeningStock
        opstk.PassedText = txtUsrId.Text
        opstk.PassedcompText = txtcompid.Text
        Me.Hide()
        opstk.StartPosition = FormStartPosition.CenterScreen
        opstk.ShowDialog()
    End Sub
End Class
