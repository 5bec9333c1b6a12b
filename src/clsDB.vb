Imports System.Data.oledb
Imports System.Data
''' <summary>
''' Builds and runs SQL over OleDb for a trading and inventory application: logins and module
''' permissions, masters, cash book, stock, purchase, sale, challan, return, damage and transfer
''' records, payments, receipts and lookups. Writes go through ExecuteParams, which binds string and
''' date values by position, or through Insertall, InsertCash, MastDel, UpdtTbl and UpdtFld, which
''' run finished SQL text. Reads go through SelectData, SelectDataParams or NACashSelectData, each
''' returning one value as a string. Each call opens and closes its own connection. Errors show a
''' message box and come back as -1 or "", and the fields sql, id, cmd, dr, da and ds are
''' overwritten by every call.
''' </summary>
Public Class clsDB
    ''' <summary>
    ''' Hold the 0 or -1 outcome: errorflag is set by the runners Insertall, InsertCash and
    ''' ExecuteParams, and errflag copies it in the wrapper methods that hand it back to callers.
    ''' </summary>
    Dim errflag, errorflag As Integer
    ''' <summary>
    ''' sql holds the last statement text built or run, and id holds the last value read by
    ''' SelectData, SelectDataParams or NACashSelectData. Both are overwritten on every call, so a
    ''' result must be used before the next call on the same instance.
    ''' </summary>
    Dim sql, id As String
    ''' <summary>
    ''' One command object is reused by MastDel, Insertall, InsertCash, UpdtTbl, UpdtFld, SelectData
    ''' and NACashSelectData, and each of them rebinds its connection and text before running it.
    ''' ExecuteParams and SelectDataParams build their own command instead, so no parameters collect
    ''' on this one.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim dr As OleDbDataReader
    ''' <summary>
    ''' The raw-text runners point the adapter's command slots at cmd. Only Insertall and InsertCash
    ''' actually execute through it, via Fill.
    ''' </summary>
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' Receives whatever Insertall and InsertCash fill into its "rrr" table. It is never cleared
    ''' here, and nothing in this class reads it.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Supplies both connection strings; see GetConnection and GetIMP_EXP_Connection.
    ''' </summary>
    Dim cmn As New clsComn

    ''' <summary>
    ''' Connection string used by every runner except InsertCash and NACashSelectData.
    ''' </summary>
    Function GetConnection() As String
        Return cmn.Conn()
    End Function
    ''' <summary>
    ''' Second connection string, from clsComn.Connect. Only InsertCash and NACashSelectData open
    ''' connections with it.
    ''' </summary>
    Function GetIMP_EXP_Connection() As String
        Return cmn.Connect()
    End Function

    ''' <summary>
    ''' Deletes rows by pasting tbl and cond into the statement, so cond is a bare condition without
    ''' the word where. For example, tbl "GodownMaster" and cond "GodownID=4" give "delete from
    ''' GodownMaster where GodownID=4". Nothing is returned, and a failure only raises a message
    ''' box.
    ''' </summary>
    Sub MastDel(ByVal tbl As String, ByVal cond As String)
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        sql = "delete from " & tbl & " where " & cond
        Try
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            ' The delete runs here through ExecuteReader. The adapter assignments before and after
            ' it only record cmd and execute nothing.
            dr = cmd.ExecuteReader
            da.DeleteCommand = cmd
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("Exception : " & ex.Message, "Trader")
        End Try
    End Sub


    ''' <summary>
    ''' There is no WHERE clause, so every LockTable row gets the new StartDate. todaydate is bound
    ''' as a parameter string.
    ''' </summary>
    Sub updtlocktable(ByVal todaydate As String)
        sql = "Update LockTable set StartDate = ?"
        ExecuteParams(sql, todaydate)
    End Sub


    ''' <summary>
    ''' Reads one Allow_ flag for the user and module, chosen by whichpermission, and returns it as
    ''' the permission value; a missing row gives 0. The function declares no return type, so
    ''' callers receive the Integer boxed as Object.
    ''' </summary>
    Function GetPermission(ByVal Usrid As Integer, ByVal moduleid As Integer, ByVal whichpermission As Integer)
        Dim permis As Integer = 0
        ' A whichpermission outside 1 to 4 matches no case and leaves permis at 0, so the
        ' permission is denied.
        Select Case whichpermission
            Case 1 'for new
                ' NumOrZero turns the "" that SelectData returns for a missing row into 0. The
                ' Double it returns is narrowed into the Integer permis.
                permis = NumOrZero(SelectData("Select Allow_Add from UserCntrlMaster where UserID =" & Usrid & " and Moduleid =" & moduleid))
            Case 2 'for Update
                permis = NumOrZero(SelectData("Select Allow_Edit from UserCntrlMaster where UserID =" & Usrid & " and Moduleid =" & moduleid))
            Case 3 'for Delete
                permis = NumOrZero(SelectData("Select Allow_Delete from UserCntrlMaster where UserID =" & Usrid & " and Moduleid =" & moduleid))
            Case 4 'for View
                permis = NumOrZero(SelectData("Select Allow_View from UserCntrlMaster where UserID =" & Usrid & " and Moduleid =" & moduleid))
        End Select

        ' Overrides the table for modules 1 and 2: any user other than Usrid 1 gets 0 there,
        ' whatever is stored. For example, Usrid 5 with moduleid 2 and a stored Allow_Edit of 1
        ' still returns 0.
        If (Usrid <> 1) Then
            If moduleid = 1 Or moduleid = 2 Then
                permis = 0
            End If
        End If

        Return permis
    End Function

    ''' <summary>
    ''' Inserts without a column list, so the values must follow the table's own column order:
    ''' control ID, user, module, then the add, edit, view and delete flags. The control ID comes
    ''' from the caller.
    ''' </summary>
    Sub UsrCrtlEntr(ByVal usrcrtlid As Integer, ByVal usrid As Integer, ByVal mdulid As Integer, ByVal permadd As Integer, ByVal permedit As Integer, ByVal permview As Integer, ByVal permdelete As Integer)
        sql = "insert into UserCntrlMaster values (" & usrcrtlid & "," & usrid & "," & mdulid & "," & permadd & "," & permedit & ", " & permview & ", " & permdelete & ")"
        Insertall(sql)
    End Sub


    ''' <summary>
    ''' Rewrites all four flags of the row that matches both user and module. updatepermission keys
    ''' on UserControlID plus UserId instead.
    ''' </summary>
    Sub UsrCrtlUpdt(ByVal usrid As Integer, ByVal mdulid As Integer, ByVal permadd As Integer, ByVal permedit As Integer, ByVal permview As Integer, ByVal permdelete As Integer)

        sql = "update UserCntrlMaster set Allow_Add = " & permadd & ", Allow_Edit = " & permedit & ", Allow_View = " & permview & ", Allow_Delete =" & permdelete & " where UserID = " & usrid & " and ModuleID = " & mdulid

        Insertall(sql)

    End Sub

    ''' <summary>
    ''' Creates a login row with a Loginid supplied by the caller. Name, password and employee name
    ''' are bound as parameters in that order, while active and compid are pasted in as numbers. The
    ''' password is stored exactly as passed.
    ''' </summary>
    Sub insrtUsr(ByVal maxid As Integer, ByVal logname As String, ByVal logpswd As String, ByVal empname As String, ByVal active As Integer, ByVal compid As Integer)

        sql = " insert into LoginTbl (Loginid, LoginName, LoginPassword, EmpName, YNActive, CompanyID)"
        sql = sql & " values (" & maxid & ", ?, ?, ?, " & active & "," & compid & ")"

        ExecuteParams(sql, logname, logpswd, empname)

    End Sub

    ''' <summary>
    ''' Rewrites every editable login field of Loginid maxid, including the password. The three
    ''' parameters keep the same order as in insrtUsr.
    ''' </summary>
    Sub updtUsr(ByVal maxid As Integer, ByVal logname As String, ByVal logpswd As String, ByVal empname As String, ByVal active As Integer, ByVal compid As Integer)

        sql = " update LoginTbl "
        sql = sql & " set LoginName = ?, LoginPassword = ?, EmpName = ?, YNActive=" & active & ", CompanyID=" & compid
        sql = sql & " where Loginid =" & maxid
        ExecuteParams(sql, logname, logpswd, empname)

    End Sub

    ''' <summary>
    ''' Sets the new password and records prevpasswd in PrevPassword. The old password is not
    ''' compared here, so any such check is up to the caller.
    ''' </summary>
    Sub updtusrpasswd(ByVal logid As Integer, ByVal NewPsswd As String, ByVal prevpasswd As String)

        sql = " update LoginTbl "
        sql = sql & " set LoginPassword = ?, PrevPassword = ?"
        sql = sql & " where Loginid =" & logid
        ExecuteParams(sql, NewPsswd, prevpasswd)

    End Sub


    ''' <summary>
    ''' Sets the same four flags as UsrCrtlUpdt, but finds the row by control row ID and user ID
    ''' instead of by user and module.
    ''' </summary>
    Sub updatepermission(ByVal usrcontrlid As Integer, ByVal usrid As Integer, ByVal all_add As Integer, ByVal all_edit As Integer, ByVal all_del As Integer, ByVal all_view As Integer)

        sql = " update UserCntrlMaster "
        sql = sql & " set Allow_Add =" & all_add & ", Allow_Edit=" & all_edit & ", Allow_Delete=" & all_del & ", Allow_View=" & all_view
        sql = sql & " where UserControlID =" & usrcontrlid & " and UserId=" & usrid

        Insertall(sql)

    End Sub


    ''' <summary>
    ''' Adds a LockTable row with the three dates bound as strings in the order StartDate, LastDate,
    ''' OrgStartDate. updtlocktable later moves StartDate on every row.
    ''' </summary>
    Sub insrtLockTable(ByVal todaydate As String, ByVal Enddate As String, ByVal Orgstartdate As String)
        sql = "insert into LockTable (StartDate, LastDate, OrgStartDate)"
        sql = sql & " values (?, ?, ?)"

        ExecuteParams(sql, todaydate, Enddate, Orgstartdate)
    End Sub

    ''' <summary>
    ''' Opening cash record for a company. The ID and amount go into the SQL text, while the entry
    ''' and creation dates are parameters. Returns 0 or -1 as an Object.
    ''' </summary>
    Function instcshmas(ByVal cshid As Double, ByVal Compid As Integer, ByVal cashamt As Double, ByVal entydate As String, ByVal creatby As Integer, ByVal creatdate As String)
        sql = "insert into CashMaster (CashID, CompanyID, CashInHand, EntryDate, CreatedBy, CreationDate)"
        sql = sql & " values (" & cshid & "," & Compid & ", " & cashamt & ", ?, " & creatby & ", ?)"
        errflag = ExecuteParams(sql, entydate, creatdate)
        Return errflag
    End Function

    ''' <summary>
    ''' Replaces the CashInHand of one company's cash record. Getopeningbal and getclosingbal read
    ''' this value only while the company has no daily cash headers.
    ''' </summary>
    Function updtcshmas(ByVal cshid As Double, ByVal Compid As Integer, ByVal cashamt As Double)
        sql = "Update CashMaster set CashInHand=" & cashamt & " where CashID=" & cshid & " and CompanyID=" & Compid
        errflag = Insertall(sql)
        Return errflag
    End Function

    ''' <summary>
    ''' Creates the day header for the cash book. Getopeningbal reads CashBroughtForward back as the
    ''' day's opening, and getclosingbal reads CashinHand as its closing. Only the date is a
    ''' parameter.
    ''' </summary>
    Function InsertCashMain(ByVal mainid As Double, ByVal todaydate As String, ByVal Compid As Integer, ByVal cashbgforward As Double, ByVal cashinhand As Double)
        sql = "insert into DailyCashEntryMain (DailyCashID, CashDate, CompanyID, CashBroughtForward, CashinHand)"
        sql = sql & " values (" & mainid & ", ?," & Compid & "," & cashbgforward & "," & cashinhand & ")"

        errflag = ExecuteParams(sql, todaydate)
        Return errflag

    End Function
    ''' <summary>
    ''' Changes only CashinHand of the header matching mainid and the date. The date passes through
    ''' JetDateValue, so when it parses it is compared as a DateTime rather than as text.
    ''' </summary>
    Function UpdtCashMain(ByVal mainid As Double, ByVal todaydate As String, ByVal cashbgforward As Double, ByVal cashinhand As Double)

        sql = "update DailyCashEntryMain set CashinHand =" & cashinhand & " where DailyCashID =" & mainid & " and CashDate = ? "

        errflag = ExecuteParams(sql, JetDateValue(todaydate))
        Return errflag

    End Function


    ''' <summary>
    ''' Adds one cash book line under header mainid, with mode and amount pasted in as numbers.
    ''' Voucher number, voucher date, narration and creation date are bound in the order their ?
    ''' marks appear.
    ''' </summary>
    Function insertCashTrans(ByVal detailid As Double, ByVal mainid As Double, ByVal vouchnumb As String, ByVal td_date As String, ByVal compid As Integer, ByVal ledgerid As Integer, ByVal mode As Integer, ByVal amount As Double, ByVal narat As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into DailyCashTransaction (DailyCashTransid, DailyCashID, VoucherNumber, VoucherDate, CompanyID, Ledgerid, Mode, Amount, Naration, CreatedBy,CreationDate )"
        sql = sql & " values (" & detailid & "," & mainid & ", ?, ?," & compid & "," & ledgerid & "," & mode & "," & amount
        sql = sql & ", ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, vouchnumb, td_date, narat, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Edits ledger, mode, amount and narration of one cash line, found by detail ID, header ID,
    ''' voucher number and company.
    ''' </summary>
    Function UpdateCashTrans(ByVal detailid As Double, ByVal mainid As Double, ByVal vouchnumb As String, ByVal td_date As String, ByVal compid As Integer, ByVal ledgerid As Integer, ByVal mode As Integer, ByVal amount As Double, ByVal narat As String, ByVal modfby As Integer, ByVal modfdate As String)
        sql = "Update DailyCashTransaction set Ledgerid=" & ledgerid & ", Mode=" & mode & ", Amount=" & amount & ", Naration = ?"
        sql = sql & ", ModifiedBy=" & modfby & ", ModifiedDate = ?"
        sql = sql & " where DailyCashTransid=" & detailid & " and DailyCashID=" & mainid & " and VoucherNumber = ? and CompanyID=" & compid

        ' vouchnumb is bound last because its ? is the last in the text, after those for narration
        ' and modified date.
        errflag = ExecuteParams(sql, narat, modfdate, vouchnumb)
        Return errflag

    End Function

    ''' <summary>
    ''' Inserts without a column list, relying on LedgerMaster's column order of ID, name, company.
    ''' </summary>
    Function insrtledger(ByVal ledgrid As Integer, ByVal ledgername As String, ByVal compid As Integer)
        sql = "insert into LedgerMaster values (" & ledgrid & ", ?," & compid & ")"
        errflag = ExecuteParams(sql, ledgername)
        Return errflag
    End Function

    ''' <summary>
    ''' Runs the same statement as UpdtCashMain but returns no outcome, so a failure shows up only
    ''' as the message box from ExecuteParams.
    ''' </summary>
    Sub updtcsh(ByVal mainid As Double, ByVal todaydate As String, ByVal cashinhand As Double)

        sql = "update DailyCashEntryMain set CashinHand =" & cashinhand & " where DailyCashID =" & mainid & " and CashDate = ?"

        ExecuteParams(sql, JetDateValue(todaydate))

    End Sub

    ''' <summary>
    ''' Returns the opening cash for tddate in three steps. With no daily header for the company it
    ''' uses CashMaster's CashInHand; with a header on tddate it uses that day's CashBroughtForward;
    ''' otherwise it uses the CashinHand of the company's latest header, so the last recorded
    ''' closing carries forward. Every empty result becomes 0, and the Double comes back as Object.
    ''' </summary>
    Function Getopeningbal(ByVal tddate As String, ByVal compid As Integer)
        Dim chkrec, crntrec, backrec As String
        Dim retval As Double

        ' SelectData returns the count as text, and the comparison converts "0" to a number before
        ' testing it.
        If SelectData("Select count(*) from DailyCashEntryMain where CompanyID =" & compid) = 0 Then
            crntrec = SelectData("Select CashInHand from CashMaster where CompanyID =" & compid)
            If crntrec = "" Then
                retval = 0
            Else
                retval = Convert.ToDouble(crntrec)
            End If
        Else
            'get openning of todaydate
            If SelectDataParams("Select count(*) from DailyCashEntryMain where CompanyID =" & compid & " and CashDate = ?", JetDateValue(tddate)) > 0 Then
                ' tddate passes through JetDateValue so that the match is on a DateTime whenever
                ' it parses.
                chkrec = "Select CashBroughtForward from DailyCashEntryMain where CompanyID =" & compid & " and CashDate = ? "
                crntrec = SelectDataParams(chkrec, JetDateValue(tddate))
                If crntrec = "" Then
                    retval = 0
                Else
                    retval = Convert.ToDouble(crntrec)
                End If
            Else
                'here get the openning of previous day
                backrec = "SELECT CashinHand FROM DailyCashEntryMain INNER JOIN (SELECT Max(CashDate) AS MaxOfCashDate FROM DailyCashEntryMain WHERE CompanyID =" & compid & ") as qry"
                backrec = backrec & " ON DailyCashEntryMain.CashDate = qry.MaxOfCashDate where CompanyID =" & compid
                ' The subquery finds the company's greatest CashDate and the join picks that day's
                ' header, so tddate plays no part in this fallback. If several headers share that
                ' date, SelectData keeps the last one read. For example, a latest header closing
                ' at 1500 gives an opening of 1500.
                crntrec = SelectData(backrec)
                If crntrec = "" Then
                    retval = 0
                Else
                    retval = Convert.ToDouble(crntrec)
                End If

            End If
        End If

        Return retval
    End Function


    ''' <summary>
    ''' Mirrors Getopeningbal but reads the closing side. It uses CashMaster's CashInHand when there
    ''' are no headers, the tddate header's CashinHand when one exists, and otherwise the CashinHand
    ''' of the latest header. In the first branch an empty lookup leaves retval at its default 0.
    ''' </summary>
    Function getclosingbal(ByVal tddate As String, ByVal compid As Integer)
        Dim chkrec, crntrec, backrec As String
        Dim retval As Double

        If SelectData("Select count(*) from DailyCashEntryMain where CompanyID =" & compid) = 0 Then
            crntrec = SelectData("Select CashInHand from CashMaster where CompanyID =" & compid)
            If crntrec = "" Then
                crntrec = 0
            Else
                retval = Convert.ToDouble(crntrec)
            End If
        Else
            'get closing of todaydate
            If SelectDataParams("Select count(*) from DailyCashEntryMain where CompanyID =" & compid & " and CashDate = ?", JetDateValue(tddate)) > 0 Then
                ' Same date match as in Getopeningbal, but it reads the day's running CashinHand
                ' instead of its brought-forward amount.
                chkrec = "Select CashinHand from DailyCashEntryMain where CompanyID =" & compid & " and CashDate = ? "

                crntrec = SelectDataParams(chkrec, JetDateValue(tddate))
                If crntrec = "" Then
                    retval = 0
                Else
                    retval = Convert.ToDouble(crntrec)
                End If
            Else
                'here get the closing of previous day
                backrec = "SELECT CashinHand FROM DailyCashEntryMain INNER JOIN (SELECT Max(CashDate) AS MaxOfCashDate FROM DailyCashEntryMain WHERE CompanyID =" & compid & ") as qry"
                backrec = backrec & " ON DailyCashEntryMain.CashDate = qry.MaxOfCashDate where CompanyID =" & compid
                ' Uses the same latest-date join as Getopeningbal, so for a date with no header
                ' the opening and closing returned are the same value.
                crntrec = SelectData(backrec)
                If crntrec = "" Then
                    retval = 0
                Else
                    retval = Convert.ToDouble(crntrec)
                End If

            End If
        End If


        Return retval
    End Function

    ''' <summary>
    ''' Runs finished SQL text on the second connection string and otherwise works like Insertall.
    ''' The parameter named sql shadows the class field, which keeps its previous text. Returns 0 on
    ''' success, or -1 after showing the error.
    ''' </summary>
    Function InsertCash(ByVal sql As String)
        Dim conn As OleDbConnection = New OleDbConnection(GetIMP_EXP_Connection)
        Try
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            da.InsertCommand = cmd
            ' Fill executes cmd as the select command. For an INSERT or UPDATE it returns no rows,
            ' so the work done is the statement's side effect.
            da.Fill(ds, "rrr")
            conn.Close()
            errorflag = 0
        Catch ex As Exception
            MessageBox.Show("Exception : " & ex.Message, "")
            errorflag = -1
        End Try

        Return errorflag
    End Function

    ''' <summary>
    ''' Adds a company with an ID supplied by the caller. All eleven text fields are parameters
    ''' bound in column order, so compfsit, the ninth, lands in CompGST.
    ''' </summary>
    Sub insrtcompany(ByVal maxid As Integer, ByVal compname As String, ByVal licno As String, ByVal compadd As String, ByVal compph As String, ByVal emal As String, ByVal comvat As String, ByVal compcst As String, ByVal comppan As String, ByVal compfsit As String, ByVal compsertax As String, ByVal comptin As String)
        sql = "insert into CompanyMaster (CompanyID, CompanyName, LicenseNo, CompanyAddress,CompanyPh, Email, CompVAT, CompCST, CompPAN, CompGST, CompSERTAX, CompTIN)"

        sql = sql & " values (" & maxid & ",?,?,?,?,?,?,?,?"
        sql = sql & ",?,?,?)"

        ExecuteParams(sql, compname, licno, compadd, compph, emal, comvat, compcst, comppan, compfsit, compsertax, comptin)

    End Sub

    ''' <summary>
    ''' Inserts without a column list: the ID, then name, address and contact bound in that order.
    ''' </summary>
    Sub insrtGodown(ByVal maxid As Integer, ByVal GdnName As String, ByVal GDnadd As String, ByVal contact As String)

        sql = " insert into GodownMaster values(" & maxid & ", ?, ?, ?)"

        ExecuteParams(sql, GdnName, GDnadd, contact)

    End Sub

    ''' <summary>
    ''' Uses the same order as the insert (name, address, phone) and finds the row by GodownID.
    ''' </summary>
    Sub updtgodown(ByVal maxid As Integer, ByVal GdnName As String, ByVal GDnadd As String, ByVal contact As String)

        sql = " update GodownMaster set GodownName = ?, GodownAddress = ?, GodownPhoneNo = ? where GodownID=" & maxid

        ExecuteParams(sql, GdnName, GDnadd, contact)

    End Sub

    ''' <summary>
    ''' Renames a VAT entry and sets its percentage. Only the name is a parameter.
    ''' </summary>
    Sub updtVat(ByVal maxid As Integer, ByVal taxname As String, ByVal taxperc As Double)
        sql = "Update VatMaster set VatName = ?, VatPerc=" & taxperc & " where VatId=" & maxid
        ExecuteParams(sql, taxname)
    End Sub

    ''' <summary>
    ''' Edits the names, HSN code, GST rate, benchmark and active flag of one MainProductID, leaving
    ''' the ID parts (group, company, product, item) untouched. creatby and creatdt fill ModifiedBy
    ''' and ModifiedDate.
    ''' </summary>
    Function UpdtProduct(ByVal maxmainprodid As Integer, ByVal grpname As String, ByVal compname As String, ByVal prodname As String, ByVal itemname As String, ByVal benchmrk As Integer, ByVal active As Integer, ByVal creatby As Integer, ByVal creatdt As String, ByVal hsncode As String, ByVal gstperc As Double)
        sql = " update ProductMaster set GroupName = ?, HSNCode = ?, GSTPerc=" & gstperc & ", ProductCompanyName = ?, ProductName = ?, ItemName = ?"
        sql = sql & ", Benchmark=" & benchmrk & ", YNActive=" & active & ", ModifiedBy=" & creatby & ", ModifiedDate = ? where MainProductID =" & maxmainprodid
        ' Six values fill six ? marks: GroupName, HSNCode, ProductCompanyName, ProductName,
        ' ItemName and ModifiedDate. GSTPerc sits among them as pasted text, so it takes no
        ' parameter slot.
        errflag = ExecuteParams(sql, grpname, hsncode, compname, prodname, itemname, creatdt)
        Return errflag
    End Function


    ''' <summary>
    ''' Adds a product row that carries both the composite ID parts and their names. getGroup,
    ''' getProdCompany, getProduct, getItem and getProductName later read the names back by these ID
    ''' parts.
    ''' </summary>
    Function insrtProduct(ByVal maxmainprodid As Integer, ByVal grpid As Integer, ByVal compgid As Integer, ByVal prodid As Integer, ByVal itemid As Integer, ByVal grpname As String, ByVal compname As String, ByVal prodname As String, ByVal itemname As String, ByVal benchmrk As Integer, ByVal active As Integer, ByVal creatby As Integer, ByVal creatdt As String, ByVal hsncode As String, ByVal gstperc As Double)

        sql = " Insert into ProductMaster (MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID, GroupName, HSNCode, GSTPerc, ProductCompanyName, ProductName, ItemName, BenchMark, YNActive, "
        sql = sql & " CreatedBY, Creationdate)"

        sql = sql & " values (" & maxmainprodid & "," & grpid & "," & compgid & "," & prodid & "," & itemid & ",?,?," & gstperc _
        & ",?,?,?," & benchmrk & "," & active & "," & creatby & ", ?)"

        ' The parameter order is the same as in UpdtProduct, with creatdt landing in Creationdate.
        errflag = ExecuteParams(sql, grpname, hsncode, compname, prodname, itemname, creatdt)
        Return errflag

    End Function

    ''' <summary>
    ''' Inserts without a column list: the ID and office ID, then name, address, contact, mobile,
    ''' VAT and CST as parameters. The function is declared As Integer, so it returns 0 or -1
    ''' directly.
    ''' </summary>
    Function insrtpurparty(ByVal maxid As Integer, ByVal officeid As Integer, ByVal partyname As String, ByVal partyadd As String, ByVal contact As String, ByVal mobile As String, ByVal vat As String, ByVal cst As String) As Integer

        sql = " insert into PurchasePartyMaster values(" & maxid & "," & officeid & ", ?, ?, ?, ?, ?, ?)"

        errflag = ExecuteParams(sql, partyname, partyadd, contact, mobile, vat, cst)
        Return errflag

    End Function

    ''' <summary>
    ''' Rewrites one purchase party. The sixth value, cst, is written to PartyGSTNo.
    ''' </summary>
    Function updtpurparty(ByVal maxid As Integer, ByVal partyname As String, ByVal partyadd As String, ByVal contact As String, ByVal mobile As String, ByVal vat As String, ByVal cst As String) As Integer

        sql = " update PurchasePartyMaster set PartyName = ?, PartyAddress = ?, PartyContactNo = ?, PartyMobileNo = ?, PartyVatNo = ?, PartyGSTNo = ? where PurchasePartyID=" & maxid
        errflag = ExecuteParams(sql, partyname, partyadd, contact, mobile, vat, cst)
        Return errflag

    End Function

    ''' <summary>
    ''' Stores a bundle-offer rule for one product: the ID parts, the offer type ID, the criteria
    ''' quantity and offered quantity, and the discount flag and percentage. Only OfferType and the
    ''' creation date are parameters.
    ''' </summary>
    Function insrtOffers(ByVal maxofferid As Integer, ByVal maxmainprodid As Integer, ByVal grpid As Integer, ByVal compgid As Integer, ByVal prodid As Integer, ByVal itemid As Integer, ByVal offerid As Integer, ByVal offtyp As String, ByVal critqty As Integer, ByVal qty As Integer, _
                         ByVal yndisc As Integer, ByVal discperc As Double, ByVal ynactive As Integer, ByVal creatby As Integer, ByVal creatdt As String)

        sql = " insert into BundleOfferSettings (OfferSettingsID, MainProductID, GroupID, ProductCompanyID, ProductID, ProductItemID, TypeofOfferID, OfferType, CriteriaQty, "
        sql = sql & " Quantity,YNDiscount,DiscountPerc,YNACtive,CreatedBy,CreationDate)"
        sql = sql & " values (" & maxofferid & "," & maxmainprodid & "," & grpid & "," & compgid & "," & prodid & "," & itemid & "," & offerid & " ,?," & critqty & "," & qty & "," & yndisc & "," & discperc & "," & ynactive & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, offtyp, creatdt)
        Return errflag

    End Function

    ''' <summary>
    ''' Edits an offer found by OfferSettingsID together with MainProductID. The product's ID parts
    ''' cannot be changed here.
    ''' </summary>
    Function updtOffers(ByVal maxofferid As Integer, ByVal maxmainprodid As Integer, ByVal offerid As Integer, ByVal offtyp As String, ByVal critqty As Integer, ByVal qty As Integer, _
             ByVal yndisc As Integer, ByVal discperc As Double, ByVal ynactive As Integer, ByVal creatby As Integer, ByVal creatdt As String)

        sql = " update BundleOfferSettings set TypeofOfferID=" & offerid & ", OfferType = ?, CriteriaQty=" & critqty & ", Quantity=" & qty & ", YNDiscount=" & yndisc & ", DiscountPerc=" & discperc & ", YNACtive=" & ynactive & ", ModifiedBy=" & creatby & ", ModifiedDate = ?"
        sql = sql & " where OfferSettingsID=" & maxofferid & " and MainProductID=" & maxmainprodid
        errflag = ExecuteParams(sql, offtyp, creatdt)
        Return errflag

    End Function

    ''' <summary>
    ''' Adds a seller party with its state and state code. The six text values are bound in column
    ''' order.
    ''' </summary>
    Function insrtsellerparty(ByVal maxid As Integer, ByVal officeid As Integer, ByVal partyname As String, ByVal partyadd As String, ByVal contact As String, ByVal gst As String, ByVal state As String, ByVal stCode As String) As Integer

        sql = " insert into SellerPartyMaster (SellerPartyID, CompanyID, PartyName, PartyAddress, PartyContactNo, PartyGSTNo, PartyState, StateCode)"
        sql = sql & " values(" & maxid & "," & officeid & ", ?, ?, ?, ?, ?, ?)"

        errflag = ExecuteParams(sql, partyname, partyadd, contact, gst, state, stCode)
        Return errflag

    End Function

    ''' <summary>
    ''' The SET clause lists name, address, contact, state, state code, then GST, so the values must
    ''' go in that order rather than in argument order, with gst bound last.
    ''' </summary>
    Function updtsellerparty(ByVal maxid As Integer, ByVal partyname As String, ByVal partyadd As String, ByVal contact As String, ByVal gst As String, ByVal state As String, ByVal stCode As String) As Integer

        sql = " update SellerPartyMaster set PartyName = ?, PartyAddress = ?, PartyContactNo = ?, PartyState = ?, StateCode = ?, PartyGSTNo = ? where SellerPartyID=" & maxid
        ' Changing the SET clause means changing this list too, since OleDb matches values to ?
        ' marks only by position.
        errflag = ExecuteParams(sql, partyname, partyadd, contact, state, stCode, gst)
        Return errflag

    End Function

    ''' <summary>
    ''' Adds a credit amount and credit days for a seller party. Every value is a number pasted into
    ''' the text, and the outcome comes from Insertall.
    ''' </summary>
    Function insrtSellerCredit(ByVal maxid As Integer, ByVal sellerid As Integer, ByVal crdamt As Double, ByVal crddays As Integer)
        sql = "insert into SellerCreditLimit (SellerCreditID, SellerPartyID, CreditAmount, CreditDays)"
        sql = sql & " values (" & maxid & "," & sellerid & "," & crdamt & "," & crddays & ")"
        errflag = Insertall(sql)
        Return errflag
    End Function

    ''' <summary>
    ''' Finds the row by both credit row ID and seller, so a mismatched pair updates nothing and
    ''' raises no error.
    ''' </summary>
    Sub updtSellerCredit(ByVal maxid As Integer, ByVal sellerid As Integer, ByVal crdamt As Double, ByVal crddays As Integer)
        sql = "update SellerCreditLimit set CreditAmount=" & crdamt & ", CreditDays=" & crddays
        sql = sql & " where SellerCreditID =" & maxid & " and SellerPartyID=" & sellerid
        Insertall(sql)

    End Sub
    ''' <summary>
    ''' Adds an IGST rate and returns Insertall's 0 or -1 as an Integer.
    ''' </summary>
    Function insrtigst(ByVal maxid As Integer, ByVal txperc As Double, ByVal active As Integer) As Integer

        sql = "insert into IGSTMASTER (IGSTTaxID, IGSTTaxPerc, Active)"
        sql = sql & " values (" & maxid & "," & txperc & "," & active & ")"
        errflag = Insertall(sql)

        Return errflag
    End Function

    ''' <summary>
    ''' Changes rate and active flag of one IGST entry.
    ''' </summary>
    Function updtigst(ByVal maxid As Integer, ByVal txperc As Double, ByVal active As Integer) As Integer
        sql = "update IGSTMASTER set IGSTTaxPerc=" & txperc & ", Active=" & active
        sql = sql & " where IGSTTaxID=" & maxid
        errflag = Insertall(sql)
        Return errflag
    End Function

    ''' <summary>
    ''' Creates the stock balance row for one item at one godown of one company, identified by the
    ''' six ID parts. LastStockDate is bound as a parameter.
    ''' </summary>
    Function insrtstockmain(ByVal Stokmainid As Double, ByVal officeid As Integer, ByVal godownid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal stkvalue As Double)

        sql = "insert into StockMain (StockID,CompanyID, GodownID,GroupID,ProductCompanyID,ProductID,ProductItemID, LastStockDate, StockValue)"
        sql = sql & " values(" & Stokmainid & ", " & officeid & "," & godownid & ", " & grpid & ", " & compid & ", " & prodid & ", " & proditmid
        sql = sql & ", ?, " & stkvalue & ")"

        errflag = ExecuteParams(sql, transdate)
        Return errflag

    End Function


    ''' <summary>
    ''' Overwrites the balance and last stock date of the row that matches all six ID parts; no row
    ''' ID is needed. officeid is matched against CompanyID and compid against ProductCompanyID.
    ''' </summary>
    Function Updatestockmain_whenCorrect(ByVal officeid As Integer, ByVal godownid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal stkvalue As Double)

        sql = "Update StockMain set LastStockDate = ?, StockValue=" & stkvalue
        sql = sql & " where CompanyID=" & officeid & " and GodownID=" & godownid & " and GroupID=" & grpid & " and ProductCompanyID=" & compid
        sql = sql & " And ProductID = " & prodid & " and ProductItemID=" & proditmid
        errflag = ExecuteParams(sql, transdate)
        Return errflag

    End Function
    ''' <summary>
    ''' Rewrites one stock transaction found by its ID, the six ID parts and the type code. The type
    ''' code is the second parameter because its ? comes after the date's.
    ''' </summary>
    Function UpdatestockTrans_whenNoTrnsINI(ByVal stoktransid As Double, ByVal officeid As Integer, ByVal godownid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal transvalue As Double, ByVal transcode As String)
        ' TransactionValue and ClosingStock both receive transvalue, while OpeningStock keeps its
        ' stored value.
        sql = "Update StockTransaction set TransactionDate = ?, TransactionValue=" & transvalue & ", ClosingStock=" & transvalue
        sql = sql & " where StockTransactionid=" & stoktransid & " and CompanyID=" & officeid & " and GodownID=" & godownid & " and GroupID=" & grpid & " and ProductCompanyID=" & compid
        sql = sql & " And ProductID = " & prodid & " and ProductItemID=" & proditmid
        sql = sql & " and TransactionTypeCode = ?"
        errflag = ExecuteParams(sql, transdate, transcode)
        Return errflag
    End Function

    ''' <summary>
    ''' Sets only StockValue, using the same six-part match, and leaves LastStockDate as it was.
    ''' </summary>
    Function Updatestockmain_whenerror(ByVal officeid As Integer, ByVal godownid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal stkvalue As Double)

        sql = "Update StockMain set StockValue=" & stkvalue
        sql = sql & " where CompanyID=" & officeid & " and GodownID=" & godownid & " and GroupID=" & grpid & " and ProductCompanyID=" & compid
        sql = sql & " And ProductID = " & prodid & " and ProductItemID=" & proditmid
        errflag = Insertall(sql)
        Return errflag

    End Function

    ''' <summary>
    ''' Records one stock movement. Opening, movement and closing amounts are stored as passed, and
    ''' nothing here derives one from the others. The date and type code are the parameters.
    ''' </summary>
    Function insrtstocktransact(ByVal stoktransid As Double, ByVal officeid As Integer, ByVal godownid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal transdate As String, ByVal opstk As Double, ByVal transvalue As Double, ByVal closstk As Double, ByVal transcode As String)

        sql = " insert into StockTransaction (StockTransactionID, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID,  TransactionDate, OpeningStock, TransactionValue, "
        sql = sql & " ClosingStock, TransactionTypeCode)"

        sql = sql & " values(" & stoktransid & ", " & officeid & "," & godownid & ", " & grpid & ", " & compid & ", " & prodid & ", " & proditmid & ", ?, " & opstk & ", " & transvalue
        sql = sql & ", " & closstk & ", ?)"

        errflag = ExecuteParams(sql, transdate, transcode)
        Return errflag

    End Function

    ''' <summary>
    ''' Purchase header with an ID supplied by the caller. Six strings are bound in order: bill
    ''' number, bill date, invoice number, invoice date, system entry date, creation date.
    ''' </summary>
    Function insrtpurchmain(ByVal purchid As Integer, ByVal purchno As String, ByVal purchdate As String, ByVal partyid As Integer, ByVal invnumb As String, ByVal invdate As String, ByVal sysentrdate As String, ByVal purchtotvalue As Double, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " insert into PurchaseTableMain (PurchaseID, PurchaseBillNo, PurchaseBillDate, PurchasePartyID, InvoiceNumber, InvoiceDate, SystemEntryDate, TotalPurchaseValue, CreatedBy, CreatDate)"
        sql = sql & " values (" & purchid & ", ?, ?," & partyid & ", ?, ?, ?"
        sql = sql & "," & purchtotvalue & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, purchno, purchdate, invnumb, invdate, sysentrdate, creatdate)
        Return errflag

    End Function


    ''' <summary>
    ''' One purchase line per SlNo under purchid, carrying quantity, prices, the per-line SGST, CGST
    ''' and IGST percentages and amounts, and the total cost. Tax amounts are stored as supplied,
    ''' not computed here, and only the HSN code is a parameter.
    ''' </summary>
    Function insrtpurchdetail(ByVal purchdetid As Double, ByVal purchid As Integer, ByVal slno As Integer, ByVal officeid As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double, ByVal mrprice As Double,
                              ByVal unitprc As Double, ByVal hsn As String, ByVal sgsp As Double, ByVal sgsta As Double, ByVal cgstp As Double, ByVal cgsta As Double, ByVal igstp As Double, ByVal igsta As Double, ByVal totcostpr As Double)

        sql = " insert into PurchaseTableDetail (PurchaseDetailid, PurchaseID, SlNo, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, MRPPrice, UnitPrice, HSNCode,"
        sql = sql & " SGSTPerc, SGSTAmt, CGSTPerc, CGSTAmt, IGSTPerc, IGSTAmt, TotalCostPrice)"

        sql = sql & " values (" & purchdetid & "," & purchid & "," & slno & "," & officeid & "," & godwonid & "," & grpid & "," & compid & "," & prodid & ","
        sql = sql & proditmid & "," & quantity & "," & mrprice & "," & unitprc & ", ?," & sgsp & "," & sgsta & "," & cgstp & "," & cgsta & "," & igstp & "," & igsta & "," & totcostpr & ")"

        errflag = ExecuteParams(sql, hsn)
        Return errflag

    End Function

    ''' <summary>
    ''' Payment header against a purchase that stores grand total, paid, discount and balance as
    ''' given. Invoice number, invoice date, payment date and creation date are bound in that order.
    ''' </summary>
    Function insrtPaymentTable(ByVal Paymtid As Double, ByVal PurchID As Double, ByVal Invno As String, ByVal Invoicedt As String, ByVal Pmentdate As String, ByVal officeid As Integer, ByVal partyid As Integer, _
                          ByVal grdtotamt As Double, ByVal paidamt As Double, ByVal discamt As Double, ByVal balanceamt As Double, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " Insert into PaymentTable (PaymentID, PurchaseID, InvoiceNumber, InvoiceDate, PaymentDate, CompanyID, PurchasePartyid, GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, CreatedBy, CreatDate)"
        sql = sql & " values (" & Paymtid & "," & PurchID & ", ?, ?, ?," & officeid & "," & partyid & "," & grdtotamt
        sql = sql & "," & paidamt & "," & discamt & "," & balanceamt & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, Invno, Invoicedt, Pmentdate, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Payment detail recording the instrument used. mode goes to ByWhat, and the invoice, cheque,
    ''' bank, transfer code and description fields are ten parameters in column order.
    ''' </summary>
    Function insrtPaymentDetailsTable(ByVal PayDetid As Double, ByVal Paymtid As Double, ByVal PurchID As Double, ByVal Invno As String, ByVal Invoicedt As String, ByVal Pmentdate As String, ByVal officeid As Integer, _
                                 ByVal partyid As Integer, ByVal mode As Integer, ByVal chqno As String, ByVal chqdt As String, ByVal bankname As String, ByVal rtgnftcd As String, ByVal transdt As String, ByVal othdesc As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " Insert into PaymentDetailsTable (PaymentDetailsID, PaymentID, PurchaseID, InvoiceNumber, InvoiceDate, PaymentDate, CompanyID, PurchasePartyid, ByWhat, ChequeNo, ChequeDate, "
        sql = sql & " BankName, RTGSNEFT_TransCd, TransDate, OtherDescrip, CreatedBy, CreatDate)"

        sql = sql & " Values (" & PayDetid & "," & Paymtid & "," & PurchID & ", ?, ?, ?," & officeid
        sql = sql & "," & partyid & "," & mode & ", ?, ?, ?, ?, ?, ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, Invno, Invoicedt, Pmentdate, chqno, chqdt, bankname, rtgnftcd, transdt, othdesc, creatdate)
        Return errflag


    End Function


    ''' <summary>
    ''' Sale header with discount type, figure and amount, plus grand total, paid and balance. Memo
    ''' number, memo date and creation date are the parameters.
    ''' </summary>
    Function insrtsalemain(ByVal saleid As Double, ByVal cshmemno As String, ByVal cshmemdate As String, ByVal ofcid As Integer, ByVal salepartyid As Integer, ByVal totalsaleamt As Double, ByVal disctyp As Integer, _
                           ByVal discfig As Double, ByVal discamt As Double, ByVal grdtotamt As Double, ByVal paidamt As Double, ByVal balnceamt As Double, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into SaleTableMain (SaleID, CashMemoNumb, CashMemoDate, CompanyID, SellerPartyID, TotalSaleAmount, DiscountType, Discountfigure, DiscountAmount, "
        sql = sql & " GrandtotalAmount, PaidAmount, BalanceAmount, CreatedBy, CreatDate)"

        sql = sql & " values (" & saleid & ", ?, ?," & ofcid & "," & salepartyid & "," & totalsaleamt & "," & disctyp & ","
        sql = sql & discfig & "," & discamt & "," & grdtotamt & "," & paidamt & "," & balnceamt & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, cshmemno, cshmemdate, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' One sale line with pre-GST rate, bill value, total sale price and the per-line GST split.
    ''' HSN code and product type are the two parameters, HSN first.
    ''' </summary>
    Function insrtsaledetail(ByVal saledetid As Double, ByVal saleid As Double, ByVal slno As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double, ByVal unitprc As Double, _
                         ByVal pregstrate As Double, ByVal billval As Double, ByVal saleitmprice As Double, ByVal hsncode As String, ByVal sgstperc As Double, ByVal sgstamt As Double, ByVal cgstperc As Double, ByVal cgstamt As Double, _
                         ByVal igstperc As Double, ByVal igstamt As Double, ByVal prdtyp As String)

        sql = " insert into SaleTableDetail (SaleDetailID, SaleID, SLno, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, PregstRate, BillValue, "
        sql = sql & " TotalSalePrice, HSNCode, SGSTPerc, SGSTAmt, CGSTPerc, CGSTAmt, IGSTPerc, IGSTAMT, ProdType)"

        sql = sql & " values (" & saledetid & "," & saleid & "," & slno & "," & godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & "," & quantity
        sql = sql & "," & unitprc & "," & pregstrate & "," & billval & "," & saleitmprice & ", ?," & sgstperc & "," & sgstamt _
                  & "," & cgstperc & "," & cgstamt _
                  & "," & igstperc & "," & igstamt & ", ?)"

        errflag = ExecuteParams(sql, hsncode, prdtyp)
        Return errflag

    End Function

    ''' <summary>
    ''' Challan header whose saleid argument fills ChallanID. YNsale records whether a sale has been
    ''' made from it, and updtchallanMain sets it again later.
    ''' </summary>
    Function insrtChallanmain(ByVal saleid As Double, ByVal cshmemno As String, ByVal cshmemdate As String, ByVal ofcid As Integer, ByVal salepartyid As Integer, ByVal YNsale As Integer, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into ChallanTableMain (ChallanID, ChallanMemoNumb, ChallanMemoDate, CompanyID, SellerPartyID, YNSaleCreated, CreatedBy, CreatDate)"
        sql = sql & " values (" & saleid & ", ?, ?," & ofcid & "," & salepartyid & "," & YNsale & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, cshmemno, cshmemdate, creatdate)
        Return errflag

    End Function


    ''' <summary>
    ''' Challan line that stores only quantity and product type; no prices are kept on challan lines
    ''' here.
    ''' </summary>
    Function insrtChallandetail(ByVal saledetid As Double, ByVal saleid As Double, ByVal slno As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double, ByVal prdtyp As String)

        sql = " insert into ChallanTableDetail (ChallanDetailID, ChallanID, SLno, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, ProdType)"
        sql = sql & " values (" & saledetid & "," & saleid & "," & slno & "," & godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & "," & quantity & ", ?)"

        errflag = ExecuteParams(sql, prdtyp)
        Return errflag

    End Function

    ''' <summary>
    ''' Dispatch details for a challan, with seven text values bound in column order from order
    ''' number to warranty clause.
    ''' </summary>
    Function insrtChallanConsignor(ByVal challconsignid As Double, ByVal challid As Double, ByVal ordno As String, ByVal orddate As String, ByVal despthru As String, ByVal despdate As String, _
                                   ByVal drvname As String, ByVal disclaim As String, ByVal warrnt As String)

        sql = "insert into ChallanTableConsignorDetails (ChallanConsignorID, ChallanID, OrderNo, OrderDate, DespatchedThru, DespatchedOn, DriverName, Disclaimer, WarrantyClause)"
        sql = sql & " Values (" & challconsignid & "," & challid & ", ?, ?, ?, ?, ?, ?, ?)"

        errflag = ExecuteParams(sql, ordno, orddate, despthru, despdate, drvname, disclaim, warrnt)
        Return errflag

    End Function

    ''' <summary>
    ''' Rewrites all seven dispatch fields of every consignor row that has this ChallanID.
    ''' </summary>
    Function UpdtChallanConsignor(ByVal challid As Double, ByVal ordno As String, ByVal orddate As String, ByVal despthru As String, ByVal despdate As String, _
                                   ByVal drvname As String, ByVal disclaim As String, ByVal warrnt As String)
        sql = "Update ChallanTableConsignorDetails set OrderNo = ?, OrderDate = ?, DespatchedThru = ?, DespatchedOn = ?"
        sql = sql & ", DriverName = ?, Disclaimer = ?, WarrantyClause = ?"
        sql = sql & " where ChallanID=" & challid
        errflag = ExecuteParams(sql, ordno, orddate, despthru, despdate, drvname, disclaim, warrnt)
        Return errflag

    End Function

    ''' <summary>
    ''' Stores a copy of the offer terms applied to one sale line (SaleID plus SLno). Because the
    ''' values are copied, later edits made through updtOffers do not reach this row.
    ''' </summary>
    Function insrtSaleoffer(ByVal maxofferid As Double, ByVal saleid As Double, ByVal slno As Integer, ByVal offerid As Integer, ByVal offtyp As String, ByVal critqty As Integer, ByVal qty As Integer, _
                                 ByVal yndisc As Integer, ByVal discperc As Double)

        sql = "insert into SaleTableOffers (SaleOfferID, SaleID, SLno, OfferSettingsID, OfferType, CriteriaQty, Quantity,YNDiscount, DiscountPerc)"
        sql = sql & " values (" & maxofferid & "," & saleid & "," & slno & "," & offerid & " ,?," & critqty & "," & qty & "," & yndisc & "," & discperc & ")"

        errflag = ExecuteParams(sql, offtyp)
        Return errflag

    End Function


    ''' <summary>
    ''' Receipt header for a sale, storing the AllPaid flag as given. Memo number, memo date,
    ''' receipt date and creation date are bound in order. updateRecptTable later finds these rows
    ''' by memo number, memo date, party and company.
    ''' </summary>
    Function insrtReceiptTable(ByVal recptid As Double, ByVal saleid As Double, ByVal cshmemno As String, ByVal cshmemdate As String, ByVal recptdate As String, ByVal officeid As Integer, ByVal partyid As Integer, _
                         ByVal grdtotamt As Double, ByVal paidamt As Double, ByVal discamt As Double, ByVal balanceamt As Double, ByVal allpd As Integer, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " Insert into ReceiptTable (ReceiptID, SaleID, CashMemoNumb, CashMemoDate, ReceiptDate, CompanyID, SellerPartyid, GrandtotalAmount, PaidAmount, DiscountAmt, BalanceAmount, AllPaid, CreatedBy, CreatDate)"
        sql = sql & " values (" & recptid & "," & saleid & ", ?, ?, ?," & officeid & "," & partyid & "," & grdtotamt
        sql = sql & "," & paidamt & "," & discamt & "," & balanceamt & "," & allpd & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, cshmemno, cshmemdate, recptdate, creatdate)
        Return errflag

    End Function


    ''' <summary>
    ''' Receipt detail shaped like insrtPaymentDetailsTable but tied to a sale and cash memo, with
    ''' ten parameters in column order.
    ''' </summary>
    Function insrtReceiptDetailsTable(ByVal RecptDetid As Double, ByVal Reciptid As Double, ByVal SaleID As Double, ByVal Cshmemno As String, ByVal cshmemdt As String, ByVal Recptdate As String, ByVal officeid As Integer, _
                                 ByVal partyid As Integer, ByVal mode As Integer, ByVal chqno As String, ByVal chqdt As String, ByVal bankname As String, ByVal rtgnftcd As String, ByVal transdt As String, ByVal othdesc As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " Insert into ReceiptDetailsTable (ReceiptDetailsID, ReceiptID, SaleID, CashMemoNumb, CashMemoDate, ReceiptDate, CompanyID, SellerPartyid, ByWhat, ChequeNo, ChequeDate, "
        sql = sql & " BankName, RTGSNEFT_TransCd, TransDate, OtherDescrip, CreatedBy, CreatDate)"

        sql = sql & " Values (" & RecptDetid & "," & Reciptid & "," & SaleID & ", ?, ?, ?," & officeid
        sql = sql & "," & partyid & "," & mode & ", ?, ?, ?, ?, ?, ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, Cshmemno, cshmemdt, Recptdate, chqno, chqdt, bankname, rtgnftcd, transdt, othdesc, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Damage memo header whose memo number, entry date and creation date are parameters.
    ''' </summary>
    Function insrtDMGMain(ByVal dmgmainid As Double, ByVal dmgmemono As String, ByVal entrydate As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " insert into DamageTableMain (DamageID, DamageMemoNo, DamageEntryDate, CreatedBy, CreationDate)"
        sql = sql & " values (" & dmgmainid & ", ?, ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, dmgmemono, entrydate, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Damaged quantity of one item at one godown, with the narration as parameter. qty is an
    ''' Integer here, while the other detail methods take Double quantities.
    ''' </summary>
    Function insrtdmgdetail(ByVal dmgdetailid As Double, ByVal dmgmainid As Double, ByVal slno As Integer, ByVal officeid As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal qty As Integer, ByVal narat As String)

        sql = " insert into DamageTableDetail (DamageDetailID, DamageID, SLNO, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, Naration)"
        sql = sql & " values (" & dmgdetailid & "," & dmgmainid & ", " & slno & "," & officeid & "," & godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & ", " & qty & ", ?)"

        errflag = ExecuteParams(sql, narat)
        Return errflag

    End Function


    ''' <summary>
    ''' Sale return header linking back to the original SaleID and cash memo. Seven strings are
    ''' bound in column order, ending with remarks and creation date.
    ''' </summary>
    Function insrtsaleretmain(ByVal saleretid As Double, ByVal officeid As Integer, ByVal billmemno As String, ByVal billmemdate As String, ByVal SaleID As Double, ByVal cashmemno As String, ByVal cashmemdate As String, ByVal retundate As String, ByVal salepartyid As Integer, ByVal retrem As String, ByVal totalrefamt As Double, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into SaleReturnTableMain (SaleReturnID, CompanyID, SaleRetMemoNumb, SaleRetMemoDate, SaleID, CashMemoNumb, CashMemoDate, Returndate, SellerPartyID, ReturnRemarks,TotalReturnAmount, CreatedBy, CreationDate)"
        sql = sql & " values (" & saleretid & "," & officeid & ", ?, ?," & SaleID & ", ?, ?, ?," & salepartyid
        sql = sql & ", ?," & totalrefamt & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, billmemno, billmemdate, cashmemno, cashmemdate, retundate, retrem, creatdate)
        Return errflag

    End Function


    ''' <summary>
    ''' Returned sale line whose values are all numeric, so it runs through Insertall without
    ''' parameters.
    ''' </summary>
    Function insrtsalereturndetail(ByVal saleretdetid As Double, ByVal saleretid As Double, ByVal slno As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double, ByVal unitprc As Double, _
                         ByVal saleitmprice As Double)

        sql = " insert into SaleReturnTableDetail (SaleReturnDetailID, SaleReturnID, SLno,  GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, TotalSalePrice) "
        sql = sql & " values (" & saleretdetid & "," & saleretid & "," & slno & "," & godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & "," & quantity _
                    & "," & unitprc & "," _
                    & saleitmprice & " )"

        errflag = Insertall(sql)
        Return errflag

    End Function


    ''' <summary>
    ''' Offer terms copied onto a returned line, in the same shape as insrtSaleoffer.
    ''' </summary>
    Function insrtSaleRetoffer(ByVal maxofferid As Double, ByVal saleretid As Double, ByVal slno As Integer, ByVal offerid As Integer, ByVal offtyp As String, ByVal critqty As Integer, ByVal qty As Integer, _
                                 ByVal yndisc As Integer, ByVal discperc As Double)

        sql = "insert into SaleRetTableOffers (SaleReturnOfferID, SaleReturnID, SLno, OfferSettingsID, OfferType, CriteriaQty, Quantity,YNDiscount, DiscountPerc)"
        sql = sql & " values (" & maxofferid & "," & saleretid & "," & slno & "," & offerid & " ,?," & critqty & "," & qty & "," & yndisc & "," & discperc & ")"

        errflag = ExecuteParams(sql, offtyp)
        Return errflag

    End Function

    ''' <summary>
    ''' Purchase return header that repeats the original purchase's bill and invoice numbers and
    ''' dates. Nine text values are bound in column order.
    ''' </summary>
    Function insrtpurchRetmain(ByVal purchRetid As Integer, ByVal ofcid As Integer, ByVal PurchRetMemoNo As String, ByVal PurchRetMemodate As String, ByVal partyid As Integer, ByVal purchid As Double, ByVal purchbillno As String, ByVal purchdate As String, ByVal invnumb As String, ByVal invdate As String, _
                               ByVal Returndate As String, ByVal purchReftotvalue As Double, ByVal remarks As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = " insert into PurchaseReturnTableMain (PurchaseReturnID, CompanyID, PurchRetMemoNo, PurchRetMemoDate, PurchasePartyID, PurchaseID, PurchaseBillNo, PurchaseBillDate, "
        sql = sql & " InvoiceNumber, InvoiceDate, ReturnEntryDate, TotalReturnValue, Remarks,CreatedBy,CreatDate)"
        sql = sql & " values (" & purchRetid & "," & ofcid & ", ?, ?," & partyid & "," & purchid & ", ?, ?"
        sql = sql & ", ?, ?, ?," & purchReftotvalue & ", ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, PurchRetMemoNo, PurchRetMemodate, purchbillno, purchdate, invnumb, invdate, Returndate, remarks, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Returned purchase line whose values are all numeric, run through Insertall.
    ''' </summary>
    Function insrtpurchRetdetail(ByVal purchretdetid As Double, ByVal purchRetid As Double, ByVal slno As Integer, ByVal godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double, ByVal unitprc As Double,
                               ByVal totcostpr As Double)

        sql = " insert into PurchaseReturnTableDetail (PurchaseReturnDetailid, PurchaseReturnID, SlNo, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, "
        sql = sql & " UnitPrice, TotalCostPrice)"

        sql = sql & " values (" & purchretdetid & "," & purchRetid & "," & slno & "," & godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & "," & quantity _
                  & "," & unitprc & "," & totcostpr & " )"

        errflag = Insertall(sql)
        Return errflag

    End Function

    ''' <summary>
    ''' Logs a cancelled challan or sale: whtcanclled and cancltype classify it, and its number,
    ''' date and amounts are copied in. The six parameters are type, cancel date, number, date,
    ''' remarks and creation date.
    ''' </summary>
    Function insrtcancelRecords(ByVal maxcanclid As Integer, ByVal whtcanclled As Integer, ByVal cancltype As String, ByVal cancldate As String, ByVal officeid As Integer, ByVal C_S_Numb As String, ByVal C_S_Date As String, ByVal totbillamt As Double,
                                   ByVal pdamt As Double, ByVal balamt As Double, ByVal canclrem As String, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into CancelledRecords (CancelID,WhatCancelled,CancelType,CancelDate,OfficeID, Chall_Sale_No, Chall_Sale_Date, TotalAmount, PaidAmount, BalanceAmount, "
        sql = sql & " CancelRemarks,CreatedBy,CreatDate)"

        sql = sql & " values (" & maxcanclid & "," & whtcanclled & ", ?, ?," & officeid & ", ?, ?," & totbillamt _
                    & "," & pdamt & "," & balamt & ", ?," & creatby & ", ?)"

        errflag = ExecuteParams(sql, cancltype, cancldate, C_S_Numb, C_S_Date, canclrem, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Header for moving stock between godowns. Memo number, memo date and creation date are
    ''' parameters.
    ''' </summary>
    Function insrtTransmain(ByVal trnsid As Double, ByVal memno As String, ByVal memdate As String, ByVal compid As Integer, ByVal creatby As Integer, ByVal creatdate As String)

        sql = "insert into TransferTableMain (TransferID, TrnsferMemoNumb, TrnsferMemoDate, CompanyID, CreatedBy, CreationDate)"
        sql = sql & " values (" & trnsid & ", ?, ?," & compid & "," & creatby & ", ?)"

        errflag = ExecuteParams(sql, memno, memdate, creatdate)
        Return errflag

    End Function

    ''' <summary>
    ''' Line moving a quantity of one item from org_godwonid to Trns_godwonid. No stock balance is
    ''' changed here.
    ''' </summary>
    Function insrtTransdetail(ByVal trnsdetid As Double, ByVal trnsid As Double, ByVal slno As Integer, ByVal org_godwonid As Integer, ByVal Trns_godwonid As Integer, ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer, ByVal quantity As Double)

        sql = " insert into TransferTableDetail (TransferDetailID, TransferID, SLno, OrginalGodownID, TransferGodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity)"
        sql = sql & " values (" & trnsdetid & "," & trnsid & "," & slno & "," & org_godwonid & "," & Trns_godwonid & "," & grpid & "," & compid & "," & prodid & "," & proditmid & "," & quantity & " )"

        errflag = Insertall(sql)
        Return errflag

    End Function


    ''' <summary>
    ''' Runs finished SQL text on the main connection through da.Fill and returns 0, or -1 after
    ''' showing the error. The parameter sql shadows the class field. The connection is closed on
    ''' both paths.
    ''' </summary>
    Function Insertall(ByVal sql As String)
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        Try
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            da.InsertCommand = cmd
            da.Fill(ds, "rrr")
            conn.Close()
            errorflag = 0
        Catch ex As Exception
            conn.Close()
            MessageBox.Show("Exception : " & ex.Message, "")
            errorflag = -1
        End Try

        Return errorflag
    End Function

    ''' <summary>
    ''' Adds one positional parameter per value; the name "?" is only a label, since OleDb binds by
    ''' order. Nothing becomes an empty string, so a missing value is written as "" rather than as
    ''' NULL.
    ''' </summary>
    Private Sub AddParameters(ByVal command As OleDbCommand, ByVal values() As Object)
        For Each value As Object In values
            command.Parameters.AddWithValue("?", If(value, String.Empty))
        Next
    End Sub

    ''' <summary>
    ''' Runs a statement whose ? marks are filled from values in order, building a new command each
    ''' time so no parameters carry over. For example, updtsellerparty's SET lists state before GST,
    ''' so it passes state, stCode, gst to line them up. Returns 0, or -1 after a message box.
    ''' </summary>
    Private Function ExecuteParams(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        Try
            conn.Open()
            Dim pcmd As New OleDbCommand(sql, conn)
            AddParameters(pcmd, values)
            ' The affected-row count is discarded, so an UPDATE that matches no row still returns
            ' 0.
            pcmd.ExecuteNonQuery()
            conn.Close()
            errorflag = 0
        Catch ex As Exception
            conn.Close()
            MessageBox.Show("Exception : " & ex.Message, "")
            errorflag = -1
        End Try

        Return errorflag
    End Function

    ''' <summary>
    ''' Parameterised counterpart of SelectData. It returns the first column of the last row read as
    ''' text, or "" when there are no rows or an error occurs, so callers cannot tell those two
    ''' cases apart.
    ''' </summary>
    Function SelectDataParams(ByVal cond As String, ByVal ParamArray values() As Object) As String
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        id = ""
        sql = cond
        Try
            conn.Open()
            Dim pcmd As New OleDbCommand(sql, conn)
            AddParameters(pcmd, values)
            Dim reader As OleDbDataReader = pcmd.ExecuteReader
            ' Each row overwrites id, so with several matches the last row wins.
            While reader.Read
                id = reader(0).ToString
            End While
            conn.Close()
        Catch ex As Exception
            conn.Close()
            MessageBox.Show("Exception : " & ex.Message, "Trader")
            id = ""
        End Try

        Return id
    End Function

    ''' <summary>
    ''' Turns a date string into a DateTime using invariant-culture parsing, which reads a numeric
    ''' date month first (MM/dd/yyyy). If parsing fails, the original string is passed on unchanged
    ''' for the provider to interpret.
    ''' </summary>
    Private Function JetDateValue(ByVal value As String) As Object
        Dim parsed As DateTime
        If DateTime.TryParse(value, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, parsed) Then
            Return parsed
        End If
        Return value
    End Function

    ''' <summary>
    ''' Maps the "" returned by the lookup helpers to 0. Any other text goes through CDbl, which
    ''' throws if the text is not numeric.
    ''' </summary>
    Private Function NumOrZero(ByVal value As String) As Double
        If value = "" Then Return 0
        Return CDbl(value)
    End Function

    ''' <summary>
    ''' Returns a name from ProductMaster at the level chosen by forwhat: 1 gives the group name, 2
    ''' the product name and 3 the item name.
    ''' </summary>
    Function getProdShow(ByVal grpid As Integer, ByVal prodid As Integer, ByVal itmid As Integer, ByVal Prdtyp As Integer, ByVal forwhat As Integer) As String
        Dim prodis As String = ""
        If ((forwhat = 1)) Then

            sql = "Select GroupName from Productmaster where Groupid=" & grpid
        ElseIf ((forwhat = 2)) Then
            sql = "Select ProductName from Productmaster where Groupid=" & grpid & " and ProductID=" & prodid
        ElseIf ((forwhat = 3)) Then
            sql = "Select ItemName from Productmaster where Groupid=" & grpid & " and ProductID=" & prodid & " and ProductItemID =" & itmid

        End If
        prodis = SelectData(sql)
        Return prodis

    End Function

    ''' <summary>
    ''' Reads the bill prefix for one document kind. BillMaster holds one row per ForWhat, which
    ''' getBillnumber and updtbillnumber share.
    ''' </summary>
    Function getprefix(ByVal findwhat As Integer)
        Dim prefixes As String
        prefixes = SelectData("Select BillPrefix from BillMaster where ForWhat =" & findwhat)
        Return prefixes
    End Function
    ''' <summary>
    ''' Looks up a module ID by name and returns 0 when none matches.
    ''' </summary>
    Function GetModuleid(ByVal RepType As String)
        Dim ModID As Integer
        ModID = NumOrZero(SelectDataParams("Select ModuleId from ModuleMaster where ModuleName = ?", RepType))
        Return ModID
    End Function

    ''' <summary>
    ''' Report type for a report name, or "" if there is none.
    ''' </summary>
    Function GetReportTyp(ByVal REPName As String)
        Dim reptyp As String
        reptyp = SelectDataParams("Select ReportTYpe from ReportNames where ReportName = ?", REPName)
        Return reptyp
    End Function

    ''' <summary>
    ''' cstr converts ModuleID to text inside the query before it is compared with modid.
    ''' </summary>
    Function GetModuleName(ByVal modid As Integer)
        Dim ModName As String
        ModName = SelectData("Select ModuleName from ModuleMaster where cstr(ModuleID) =" & modid)
        Return ModName
    End Function

    ''' <summary>
    ''' Maps a transaction kind to its type code, the code that stock transaction rows store in
    ''' TransactionTypeCode.
    ''' </summary>
    Function getTransactioncode(ByVal transid As Integer)
        Dim trancd As String
        trancd = SelectData("Select TransactionTypeCode from  TransactionTypeMaster where ForWhat =" & transid)
        Return trancd
    End Function
    ''' <summary>
    ''' Reverse lookup from a type code to its description.
    ''' </summary>
    Function getTransactiondesc(ByVal transcd As String)
        Dim transdesc As String
        transdesc = SelectDataParams("Select TransactionTypeDescription from  TransactionTypeMaster where TransactionTypeCode = ?", transcd)
        Return transdesc
    End Function
    ''' <summary>
    ''' Quotes compcode so that it is compared with the text form of CompanyID; compcode 3 gives the
    ''' condition cstr(CompanyID) ='3'.
    ''' </summary>
    Function getcompname(ByVal compcode As Integer)
        Dim compname As String
        compname = SelectData("Select CompanyName from CompanyMaster where cstr(CompanyID) ='" & compcode & "';")
        Return compname
    End Function

    ''' <summary>
    ''' Reads the current bill number counter, or 0 when the row is missing. updtbillnumber writes
    ''' the new value back.
    ''' </summary>
    Function getBillnumber(ByVal findwhat As Integer)
        Dim prefixes As Integer
        prefixes = NumOrZero(SelectData("Select BillNumber from BillMaster where ForWhat =" & findwhat))
        Return prefixes
    End Function

    ''' <summary>
    ''' Offer type text for one OfferSettingsID.
    ''' </summary>
    Function getOffertyp(ByVal offerid As Integer)
        Dim offertype As String
        offertype = SelectData("Select OfferType from BundleOfferSettings where OfferSettingsID=" & offerid)
        Return offertype
    End Function
    ''' <summary>
    ''' Ledger name, matched on the text form of Ledgerid.
    ''' </summary>
    Function Getledgername(ByVal ledid As Integer)
        Dim ldredname As String
        ldredname = SelectData("Select LedgerName from LedgerMaster where cstr(Ledgerid) =" & ledid)
        Return ldredname
    End Function
    ''' <summary>
    ''' Stores the counter and the last bill date for one document kind. The date is a parameter
    ''' string.
    ''' </summary>
    Sub updtbillnumber(ByVal billnumber As Double, ByVal billdate As String, ByVal findwhat As Integer)
        sql = "Update BillMaster set BillNumber =" & billnumber & ", LastBillDate = ? where ForWhat =" & findwhat
        ExecuteParams(sql, billdate)
    End Sub
    ''' <summary>
    ''' Builds a display name from product name, a spaced dash and item name; for example, "Soap"
    ''' and "Large" give "Soap - Large".
    ''' </summary>
    Function getProductName(ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer)
        Dim prodname As String
        Dim prodqry As String
        ' The doubled quotes put a quoted " - " literal into the SQL text.
        prodqry = "SELECT  (ProductName +"" - ""+ ItemName) AS ProdName "
        prodqry = prodqry & " from ProductMaster where GroupID =" & grpid & " and ProductCompanyID=" & compid & " and ProductID=" & prodid & " and ProductItemID=" & proditmid
        prodname = SelectData(prodqry)
        Return prodname
    End Function
    ''' <summary>
    ''' Percentage for a VAT ID, or 0 when it is absent.
    ''' </summary>
    Function getvatperc(ByVal vatid As Integer)
        Dim vat As Double
        vat = NumOrZero(SelectData("Select VatPerc from VatMaster where VatId=" & vatid))
        Return vat
    End Function

    ''' <summary>
    ''' fromwhere 1 reads the seller party table and 2 the purchase party table; any other value
    ''' returns "".
    ''' </summary>
    Function getPartyName(ByVal Partyid As Integer, ByVal fromwhere As Integer)
        Dim partynam As String = ""

        Select Case fromwhere
            Case 1
                partynam = SelectData("Select PartyName from SellerPartyMaster where SellerPartyID =" & Partyid)

            Case 2
                partynam = SelectData("Select PartyName from PurchasePartyMaster where PurchasePartyID =" & Partyid)

        End Select

        Return partynam

    End Function
    ''' <summary>
    ''' Godown name for an ID, or "" when none matches.
    ''' </summary>
    Function getGodown(ByVal Godwnid As Integer)
        Dim godwnname As String
        godwnname = SelectData("Select GodownName from GodownMaster where GodownID =" & Godwnid)
        Return godwnname
    End Function

    ''' <summary>
    ''' A group name is repeated on each of its products, so SelectData returns it from the last
    ''' matching row.
    ''' </summary>
    Function getGroup(ByVal grpid As Integer)
        Dim grpname As String
        grpname = SelectData("Select GroupName from ProductMaster where GroupID =" & grpid)
        Return grpname
    End Function

    ''' <summary>
    ''' Product company name, found within its group.
    ''' </summary>
    Function getProdCompany(ByVal grpid As Integer, ByVal Compid As Integer)
        Dim prodname As String
        prodname = SelectData("Select ProductCompanyName from ProductMaster where GroupID =" & grpid & " and ProductCompanyID =" & Compid)
        Return prodname
    End Function

    ''' <summary>
    ''' Product name, found by group, product company and product.
    ''' </summary>
    Function getProduct(ByVal grpid As Integer, ByVal Compid As Integer, ByVal prodid As Integer)
        Dim prodname As String
        prodname = SelectData("Select ProductName from ProductMaster where GroupID =" & grpid & " and ProductCompanyID =" & Compid & " and ProductID =" & prodid)
        Return prodname
    End Function

    ''' <summary>
    ''' Item name, found by all four ID parts.
    ''' </summary>
    Function getItem(ByVal grpid As Integer, ByVal Compid As Integer, ByVal prodid As Integer, ByVal itmid As Integer)
        Dim itemname As String
        itemname = SelectData("Select ItemName from ProductMaster where GroupID =" & grpid & " and ProductCompanyID =" & Compid & " and ProductID =" & prodid & " and ProductItemID =" & itmid)
        Return itemname
    End Function

    ''' <summary>
    ''' Benchmark quantity for one item, or 0 when it is absent. NumOrZero's Double is narrowed into
    ''' an Integer.
    ''' </summary>
    Function getbenchmark(ByVal grpid As Integer, ByVal compid As Integer, ByVal prodid As Integer, ByVal proditmid As Integer)
        Dim benchmrk As Integer
        Dim benchqry As String
        benchqry = "Select BenchMark"
        benchqry = benchqry & " from ProductMaster where GroupID =" & grpid & " and ProductCompanyID=" & compid & " and ProductID=" & prodid & " and ProductItemID=" & proditmid
        benchmrk = NumOrZero(SelectData(benchqry))
        Return benchmrk
    End Function


    ''' <summary>
    ''' Login name for a Loginid, or "".
    ''' </summary>
    Function getloginname(ByVal logid As Integer)
        Dim loginname As String
        loginname = SelectData("Select LoginName from LoginTbl where Loginid =" & logid)
        Return loginname
    End Function

    ''' <summary>
    ''' Label for mode code 1 to 4; any other value gives "".
    ''' </summary>
    Function getmode(ByVal mode As Integer)
        Dim modeo As String = ""
        Select Case mode
            Case 1
                modeo = "Cash"
            Case 2
                modeo = "Cheque"
            Case 3
                modeo = "RTGS/NEFT"
            Case 4
                modeo = "Other"

        End Select

        Return modeo

    End Function


    ''' <summary>
    ''' Soft-deletes by setting deltag=1. cond is appended right after the SET, so it must carry its
    ''' own keyword: cond "where SaleID=7" gives "update SaleTableMain  set deltag=1 where
    ''' SaleID=7", and an empty cond marks every row. Errors appear in MsgBox and are not returned.
    ''' </summary>
    Sub UpdtTbl(ByVal tbl As String, ByVal cond As String)
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        sql = "update " & tbl & "  set deltag=1 " & cond
        Try

            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            dr = cmd.ExecuteReader
            da.UpdateCommand = cmd
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' General update in which fld is the assignment list and cond includes its own WHERE, for
    ''' example fld "YNActive=0" and cond "where GodownID=2". Like UpdtTbl, it runs through
    ''' ExecuteReader and reports nothing back.
    ''' </summary>
    Sub UpdtFld(ByVal fld As String, ByVal tbl As String, ByVal cond As String)
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        sql = "update " & tbl & "  set " & fld & " " & cond
        Try
            conn.Close()
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            dr = cmd.ExecuteReader
            da.UpdateCommand = cmd
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs a query on the main connection and returns the first column of the last row as text, or
    ''' "" when there are no rows or on error. Every lookup helper here rests on it, which is why
    ''' NumOrZero and the balance methods test for "".
    ''' </summary>
    Function SelectData(ByVal cond As String) As String
        Dim conn As OleDbConnection = New OleDbConnection(GetConnection)
        id = ""
        sql = cond
        Try
            conn.Close()
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            dr = cmd.ExecuteReader
            ' Reading to the end keeps the last row, so a lookup that matches several rows returns
            ' the final one.
            While dr.Read
                id = dr(0).ToString
            End While
            conn.Close()
        Catch ex As Exception
            conn.Close()
            MessageBox.Show("Exception : " & ex.Message, "Trader")
            id = ""
        End Try

        Return id
    End Function

    ''' <summary>
    ''' Works like SelectData but runs against the second connection string.
    ''' </summary>
    Function NACashSelectData(ByVal cond As String) As String
        Dim conn As OleDbConnection = New OleDbConnection(GetIMP_EXP_Connection)
        id = ""
        sql = cond
        Try
            conn.Close()
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sql
            da.SelectCommand = cmd
            dr = cmd.ExecuteReader
            While dr.Read
                id = dr(0).ToString
            End While
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("Exception : " & ex.Message, "Alex")
            id = ""
        End Try

        Return id
    End Function

    ''' <summary>
    ''' Joins the header text and company name from HeadTag with a fixed run of spaces, and returns
    ''' the result by assigning to the function name.
    ''' </summary>
    Function getheader()
        Dim hedr, compname As String
        hedr = SelectData("Select HeadTxt from HeadTag")
        compname = SelectData("Select CompanyName from HeadTag")
        getheader = hedr & "                                       " & compname
    End Function

    ''' <summary>
    ''' Picks one HeadTag column by val 1 to 4; any other value returns "".
    ''' </summary>
    Function getHeadertag(ByVal val As Integer)
        Dim hedtag As String = ""
        Select Case val
            Case 1
                hedtag = SelectData("Select HeadTxt from HeadTag")
            Case 2
                hedtag = SelectData("Select Developer from HeadTag")
            Case 3
                hedtag = SelectData("Select Phone from HeadTag")
            Case 4
                hedtag = SelectData("Select email from HeadTag")

        End Select

        Return hedtag
    End Function

    ''' <summary>
    ''' First step in turning challan Challnid into a sale: copies its header into tmpSaleTableMain
    ''' with ChallanID as SaleID. The later steps updatetmpmain, insrtsalefromtmp and
    ''' insrtSaleDetailfromtmp act on the whole tmp tables, and updatetmpdetail matches only by
    ''' SLno, so all of them rely on those tables holding only this challan's rows.
    ''' </summary>
    Function inserttmpmain(ByVal Challnid As Double)
        sql = "INSERT INTO tmpSaleTableMain ( SaleID, CashMemoNumb, CashMemoDate, CompanyID, SellerPartyID, TotalSaleAmount, DiscountAmount, YNAttachedOffer, "
        sql = sql & " OfferDiscountAmount, YNBillVat, BillVATID, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount, YNTemporary, YNPermanent, CreatedBy, "
        sql = sql & " CreationDate, ModifiedBy, ModifiedDate )"

        sql = sql & " SELECT ChallanID, ChallanNumb, ChallanDate, CompanyID, SellerPartyID, TotalSaleAmount, DiscountAmount, YNAttachedOffer, OfferDiscountAmount, "
        sql = sql & " YNBillVat, BillVATID, BillVatAmount, GrandtotalAmount, PaidAmount, BalanceAmount, YNTemporary, YNPermanent, CreatedBy, CreationDate, "
        sql = sql & " ModifiedBy, ModifiedDate"
        sql = sql & " FROM ChallanTableMain where ChallanID=" & Challnid

        errflag = Insertall(sql)
        Return errflag

    End Function

    ''' <summary>
    ''' Copies the challan's lines into tmpSaleTableDetail, with ChallanDetailID becoming
    ''' SaleDetailID.
    ''' </summary>
    Function inserttmpdetail(ByVal Challnid As Double)
        sql = "INSERT INTO tmpSaleTableDetail ( SaleDetailID, SaleID, SLno, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, "
        sql = sql & " Quantity, UnitPrice, YNVat, VATID, VatAmount, TotalSalePrice, Description, OfferSettingsID )"

        sql = sql & " SELECT ChallanDetailID, ChallanID, SLno, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, Quantity, UnitPrice, YNVat,"
        sql = sql & " VATID, VatAmount, TotalSalePrice, Description, OfferSettingsID"
        sql = sql & " FROM ChallanTableDetail where ChallanID=" & Challnid

        errflag = Insertall(sql)
        Return errflag

    End Function

    ''' <summary>
    ''' There is no WHERE, so every row in tmpSaleTableMain receives the new sale ID and memo
    ''' number.
    ''' </summary>
    Function updatetmpmain(ByVal maxsaleid As Double, ByVal salenumber As String)
        sql = "update tmpSaleTableMain set SaleID=" & maxsaleid & ", CashMemoNumb = ?"
        errflag = ExecuteParams(sql, salenumber)
        Return errflag
    End Function

    ''' <summary>
    ''' Renumbers tmp lines by SLno and is called once per line; slno 2 gives every tmp detail row
    ''' with SLno 2 the ID maxsaledetid and the sale ID maxsaleid.
    ''' </summary>
    Function updatetmpdetail(ByVal maxsaledetid As Double, ByVal maxsaleid As Double, ByVal slno As Integer)
        sql = "Update tmpSaleTableDetail set SaleDetailID=" & maxsaledetid & ", SaleID=" & maxsaleid & " where SLno=" & slno
        errflag = Insertall(sql)
        Return errflag
    End Function

    ''' <summary>
    ''' Moves receipts taken against the challan over to the new sale: rows matching the old number,
    ''' date, party and company get the new SaleID and memo number.
    ''' </summary>
    Function updateRecptTable(ByVal maxsaleid As Double, ByVal salenumber As String, ByVal chllndate As String, ByVal sellpartid As Integer, ByVal compid As Integer, ByVal existingnumber As String)
        Dim chdte As String
        ' Swaps the first two fields of a dd/MM/yyyy string into MM/dd/yyyy, the order
        ' JetDateValue's invariant parsing reads. The string needs at least ten characters or
        ' Substring throws, and no Try surrounds this line.
        chdte = chllndate.Substring(3, 2) & "/" & chllndate.Substring(0, 2) & "/" & chllndate.Substring(6, 4)
        sql = "Update ReceiptTable set SaleID=" & maxsaleid & ", CashMemoNumb = ?"
        sql = sql & " where CashMemoNumb = ? and CashMemoDate = ? and SellerPartyid=" & sellpartid & " and CompanyID =" & compid
        errflag = ExecuteParams(sql, salenumber, existingnumber, JetDateValue(chdte))
        Return errflag

    End Function

    ''' <summary>
    ''' Applies the same repointing to the receipt detail rows, with the same date swap.
    ''' </summary>
    Function updateRecptDetailsTable(ByVal maxsaleid As Double, ByVal salenumber As String, ByVal chllndate As String, ByVal sellpartid As Integer, ByVal compid As Integer, ByVal existingnumber As String)
        Dim chdte As String
        chdte = chllndate.Substring(3, 2) & "/" & chllndate.Substring(0, 2) & "/" & chllndate.Substring(6, 4)
        sql = "Update ReceiptDetailsTable set SaleID=" & maxsaleid & ", CashMemoNumb = ?"
        sql = sql & " where CashMemoNumb = ? and CashMemoDate = ? and SellerPartyid=" & sellpartid & " and CompanyID =" & compid
        errflag = ExecuteParams(sql, salenumber, existingnumber, JetDateValue(chdte))
        Return errflag

    End Function


    ''' <summary>
    ''' Copies every tmpSaleTableMain row into SaleTableMain. Run it after updatetmpmain so the new
    ''' IDs are the ones copied.
    ''' </summary>
    Function insrtsalefromtmp()

        sql = "INSERT INTO SaleTableMain ( SaleID, CashMemoNumb, CashMemoDate, CompanyID, SellerPartyID, TotalSaleAmount, "
        sql = sql & " DiscountAmount, YNAttachedOffer, OfferDiscountAmount, YNBillVat, BillVATID, BillVatAmount, GrandtotalAmount, "
        sql = sql & " PaidAmount, BalanceAmount, YNTemporary, YNPermanent, CreatedBy, CreationDate, ModifiedBy, ModifiedDate )"

        sql = sql & " SELECT SaleID, CashMemoNumb, CashMemoDate, CompanyID, SellerPartyID, TotalSaleAmount, DiscountAmount, "
        sql = sql & " YNAttachedOffer, OfferDiscountAmount, YNBillVat, BillVATID, BillVatAmount, GrandtotalAmount, PaidAmount, "
        sql = sql & " BalanceAmount, YNTemporary, YNPermanent, CreatedBy, CreationDate, ModifiedBy, ModifiedDate"
        sql = sql & " FROM tmpSaleTableMain;"

        errflag = Insertall(sql)

        Return errflag
    End Function

    ''' <summary>
    ''' Copies every tmp detail row into SaleTableDetail, after the per-line updatetmpdetail calls.
    ''' </summary>
    Function insrtSaleDetailfromtmp()

        sql = "INSERT INTO SaleTableDetail ( SaleDetailID, SaleID, SLno, CompanyID, GodownID, GroupID, ProductCompanyID, "
        sql = sql & " ProductID, ProductItemID, Quantity, UnitPrice, YNVat, VATID, VatAmount, TotalSalePrice, Description, "
        sql = sql & " OfferSettingsID )"

        sql = sql & " SELECT SaleDetailID, SaleID, SLno, CompanyID, GodownID, GroupID, ProductCompanyID, ProductID, ProductItemID, "
        sql = sql & " Quantity, UnitPrice, YNVat, VATID, VatAmount, TotalSalePrice, Description, OfferSettingsID"
        sql = sql & " FROM tmpSaleTableDetail;"

        errflag = Insertall(sql)

        Return errflag

    End Function

    ''' <summary>
    ''' Last step: records the new memo number and date on the challan and sets YNSaleCreated to
    ''' salecrt.
    ''' </summary>
    Function updtchallanMain(ByVal salenumber As String, ByVal cshdate As String, ByVal salecrt As Integer, ByVal challnid As Double)

        sql = "Update ChallanTableMain set CashMemoNo = ?, CashMemoDate = ?"
        sql = sql & ", YNSaleCreated =" & salecrt & " where ChallanID=" & challnid

        errflag = ExecuteParams(sql, salenumber, cshdate)

        Return errflag


    End Function

End Class
