''' <summary>
''' Loads every product for every godown into a grid so that an opening quantity can be entered for
''' each pair, then saves those quantities as stock records. Load checks the user's permissions
''' through db and fills the grid through loaddata. The grid's columns hold display text plus the
''' office, godown, group, product company, product and item ids, which later queries and saves read
''' back by column index. Rows whose product already has more than one stock transaction are painted
''' aqua and made read-only, and submit skips rows by testing that exact colour. Submit runs verify,
''' then for each row either updates the existing StockMain and INI transaction or inserts new ones,
''' each new id being the table's maximum plus one. Closing hands the user and office ids back to
''' MainFrm and shows it.
''' </summary>
Public Class OpeningStock
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    ''' <summary>
    ''' Set in Load and passed to every GetPermission call, both in Load and in submit.
    ''' </summary>
    Dim Moduleid As Integer = 0
    Protected Overrides ReadOnly Property CreateParams() As CreateParams

        Get

            ' Takes the base creation parameters and ORs one extra bit into the window class style
            ' before the window is created.
            Dim cp As CreateParams = MyBase.CreateParams

            cp.ClassStyle = cp.ClassStyle Or 512

            Return cp

        End Get

    End Property
    Private _PassedCompText As String
    Private _passedText As String


    ''' <summary>
    ''' The setter copies the value into txtUsrId. It must run before the form loads, because Load
    ''' and submit read the user id from that box rather than from this field.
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
    ''' The setter copies the value into txtofficeid. loaddata converts that box with CInt for every
    ''' grid row, so it must hold a whole number before the form loads.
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


    Private Sub OpeningStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        chk = 1

        Moduleid = 7
        Me.Text = db.getheader()
        ' Any one of the four permission checks returning -1 is enough to open the form. Only when
        ' all four return something else is the user told and the form closed.
        If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 2) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 3) = -1 Or db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then

            ' Reuses the cancel handler so that the first load and a later cancel fill the grid
            ' the same way.
            btncancel_Click(Nothing, e)

        Else

            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
            btnclose_Click(Nothing, e)

        End If

    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click


        DataGridView.Rows.Clear()

        loaddata()

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click


        ' MainFrm receives the ids after Close. Load also calls this handler when permission is
        ' refused.
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text

        MainFrm.Show()

    End Sub
    ''' <summary>
    ''' With 2 godowns and 3 products the grid gets 6 rows, godown by godown, numbered 1, 2, 3, 1,
    ''' 2, 3, because the serial resets for each godown. An empty ProductMaster leaves the grid
    ''' empty and shows no message.
    ''' </summary>
    Private Sub loaddata()
        DataGridView.Rows.Clear()

        Dim dtp As DataTable
        Dim sql As String
        sql = "SELECT MainProductID, GroupName, ProductCompanyName, ProductName, ItemName, GroupID, ProductCompanyID, "
        sql += " ProductID, ProductItemID, YNActive, BenchMark, HSNCode, GSTPerc"
        sql += " From ProductMaster"
        sql += " ORDER BY GroupName, ProductCompanyName, ProductName, ItemName"

        dtp = cmn.load_datatable(sql)
        If dtp.Rows.Count > 0 Then

            Dim dt1 As DataTable
            sql = "Select * from GodownMaster order by Godownid"
            dt1 = cmn.load_datatable(sql)
            If dt1.Rows.Count > 0 Then

                Dim s As String
                Dim i As Integer
                Dim j As Integer
                Dim dstring() As String
                For i = 0 To dt1.Rows.Count - 1
                    ' s is a String, but += 1 adds numerically under VB's operator rules, giving
                    ' "1", "2" and so on.
                    s = 0
                    For j = 0 To dtp.Rows.Count - 1
                        s += 1
                        ' Allocates 21 slots for each row. Index 2 is never filled.
                        ReDim dstring(20)
                        dstring(0) = s
                        dstring(1) = db.getGodown(dt1.Rows(i)("GodownID").ToString())
                        dstring(3) = dtp.Rows(j)("GroupName").ToString()
                        dstring(4) = dtp.Rows(j)("ProductName").ToString()
                        dstring(5) = dtp.Rows(j)("ItemName").ToString()
                        dstring(6) = CInt(txtofficeid.Text)
                        dstring(7) = dt1.Rows(i)("GodownID").ToString()
                        dstring(8) = dtp.Rows(j)("GroupID").ToString()
                        dstring(9) = dtp.Rows(j)("ProductCompanyID").ToString()
                        dstring(10) = dtp.Rows(j)("ProductID").ToString()
                        dstring(11) = dtp.Rows(j)("ProductItemID").ToString()
                        ' Column 12 holds the saved INI closing stock, or is blank when there is
                        ' none. verify treats a blank as not yet entered.
                        dstring(12) = getinitialstkvalue(dstring(6), dstring(7), dstring(8), dstring(9), dstring(10), dstring(11))
                        ' Column 13 holds the id of the INI transaction, or "". The update path in
                        ' submit passes it back to db.
                        dstring(13) = getTransID(dstring(6), dstring(7), dstring(8), dstring(9), dstring(10), dstring(11))

                        DataGridView.Rows.Add(dstring)
                    Next
                Next
                ' Runs only after the grid is complete, with one extra count query per row. It
                ' locks the quantity of any row that has more than one transaction.
                Dim k As Integer
                For k = 0 To DataGridView.Rows.Count - 1
                    If getmoretrans(DataGridView.Rows(k).Cells(6).Value, DataGridView.Rows(k).Cells(7).Value, DataGridView.Rows(k).Cells(8).Value, DataGridView.Rows(k).Cells(9).Value, DataGridView.Rows(k).Cells(10).Value, DataGridView.Rows(k).Cells(11).Value) = -1 Then
                        ' The aqua colour is the only marker that submit checks. Changing this
                        ' colour without changing the test in submit would send locked rows back
                        ' to save.
                        DataGridView.Rows(k).Cells(12).Style.BackColor = Color.Aqua
                        DataGridView.Rows(k).Cells(12).ReadOnly = True
                    Else

                    End If
                Next
            Else
                MsgBox("Create Godown First")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the ClosingStock of the INI transaction that matches all six ids, or "" when
    ''' db.SelectData returns an empty string.
    ''' </summary>
    Private Function getinitialstkvalue(ByVal ofcid As Integer, ByVal gdnid As Integer, ByVal grpid As Integer, ByVal prodcompid As Integer, ByVal prodid As Integer, ByVal itmid As Integer) As String
        getinitialstkvalue = ""
        Dim sql As String
        sql = "Select ClosingStock from StockTransaction where TransactionTypeCode='INI' and CompanyID=" & ofcid & " and GodownID=" & gdnid
        sql += " and GroupID=" & grpid & " and ProductCompanyID=" & prodcompid & " and ProductID=" & prodid & " and ProductItemID=" & itmid
        Dim s As String
        s = db.SelectData(sql)
        If s = "" Then
            getinitialstkvalue = ""
        Else
            getinitialstkvalue = s
        End If

    End Function

    ''' <summary>
    ''' Counts every transaction for the six ids, of any type. A count of 0 or 1 returns 0. Anything
    ''' higher returns -1, which loaddata reads as locked.
    ''' </summary>
    Private Function getmoretrans(ByVal ofcid As Integer, ByVal gdnid As Integer, ByVal grpid As Integer, ByVal prodcompid As Integer, ByVal prodid As Integer, ByVal itmid As Integer)
        getmoretrans = 0
        Dim sql As String
        sql = "Select count(StockTransactionID) from StockTransaction where CompanyID=" & ofcid & " and GodownID=" & gdnid
        sql += " and GroupID=" & grpid & " and ProductCompanyID=" & prodcompid & " and ProductID=" & prodid & " and ProductItemID=" & itmid
        If db.SelectData(sql) <= 1 Then
            getmoretrans = 0
        Else
            getmoretrans = -1
        End If
    End Function
    ''' <summary>
    ''' First counts the INI rows for the six ids. Only when that count is non-zero does it run a
    ''' second query for the id itself, so a product with no opening entry gets "".
    ''' </summary>
    Private Function getTransID(ByVal ofcid As Integer, ByVal gdnid As Integer, ByVal grpid As Integer, ByVal prodcompid As Integer, ByVal prodid As Integer, ByVal itmid As Integer) As String
        getTransID = ""
        Dim sql As String
        sql = ""
        sql = "Select count (StockTransactionid) from StockTransaction where CompanyID=" & ofcid & " and GodownID=" & gdnid & " and GroupID=" & grpid
        sql += " and ProductCompanyID=" & prodcompid & " and ProductID=" & prodid & " and ProductItemID=" & itmid
        sql += " and TransactionTypeCode='INI'"
        If db.SelectData(sql) = 0 Then
            Return ""
        Else
            sql = "Select StockTransactionid from StockTransaction where CompanyID=" & ofcid & " and GodownID=" & gdnid & " and GroupID=" & grpid
            sql += " and ProductCompanyID=" & prodcompid & " and ProductID=" & prodid & " and ProductItemID=" & itmid
            sql += " and TransactionTypeCode='INI'"

            Return db.SelectData(sql)
        End If

    End Function

    ''' <summary>
    ''' Returns 0 when every row is ready, or -1 when the grid is empty or the user refuses to zero
    ''' a blank quantity. The declaration has no return type, so the result is an Object.
    ''' </summary>
    Private Function verify()
        verify = 0
        If DataGridView.Rows.Count = 0 Then
            MsgBox("No Products to Save")
            Return -1
        End If

        Dim i As Integer
        ' Checks every row, locked ones included. A refusal sets the result to -1 but does not
        ' stop the loop, so every blank row is still asked about in turn.
        For i = 0 To DataGridView.Rows.Count - 1

            If Convert.ToString(DataGridView.Rows(i).Cells(12).Value) = "" Then
                MsgBox("No Op. Stock Entered for Sl. No. " + DataGridView.Rows(i).Cells(0).Value)
                If MsgBox("Initiate Op. Stock to Zero?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Answering Yes writes "0" straight into the grid, so the save that follows
                    ' stores zero for that row.
                    DataGridView.Rows(i).Cells(12).Value = "0"
                Else
                    MsgBox("Fill Op. Stock for Sl. No. " + DataGridView.Rows(i).Cells(0).Value)
                    verify = -1
                End If

            End If
        Next
    End Function

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' Submit performs the save only when verify returns 0 and the first of the four permission
        ' checks returns -1. Opening the form needs only one of the four.
        If verify() = 0 Then

            If db.GetPermission(txtUsrId.Text, Moduleid, 1) = -1 Then

                Dim StockID As Double = 0
                Dim StockTransID As Double = 0
                Dim chkinsert As Integer = 0
                Dim savefailed As Boolean = False

                Dim sql As String = ""
                Dim i As Integer
                Dim curoldstock As Double = 0
                Dim curinttrnstock As Double
                Dim closingstock As Double
                Dim transcode As String
                Dim curopstock As Double
                ' An exception ends the loop and shows a message.
                Try

                    For i = 0 To DataGridView.Rows.Count - 1
                        curoldstock = 0
                        ' Locked rows are skipped completely. chkinsert still holds the previous
                        ' row's result when this test fails.
                        If DataGridView.Rows(i).Cells(12).Style.BackColor <> Color.Aqua Then

                            sql = "Select count (StockID) from StockMain where CompanyID=" & CInt(DataGridView.Rows(i).Cells(6).Value) & " and GodownID=" & CInt(DataGridView.Rows(i).Cells(7).Value)
                            sql += " And groupid = " & CInt(DataGridView.Rows(i).Cells(8).Value) & " and ProductCompanyID=" & CInt(DataGridView.Rows(i).Cells(9).Value)
                            sql += " and ProductID=" & CInt(DataGridView.Rows(i).Cells(10).Value) & " and ProductItemID=" & CInt(DataGridView.Rows(i).Cells(11).Value)
                            ' The choice between updating and inserting depends on whether
                            ' StockMain already has a row for all six ids.
                            If db.SelectData(sql) > 0 Then
                                sql = "Select StockID from StockMain where CompanyID=" & CInt(DataGridView.Rows(i).Cells(6).Value) & " and GodownID=" & CInt(DataGridView.Rows(i).Cells(7).Value)
                                sql += " And groupid = " & CInt(DataGridView.Rows(i).Cells(8).Value) & " and ProductCompanyID=" & CInt(DataGridView.Rows(i).Cells(9).Value)
                                sql += " and ProductID=" & CInt(DataGridView.Rows(i).Cells(10).Value) & " and ProductItemID=" & CInt(DataGridView.Rows(i).Cells(11).Value)
                                curoldstock = db.SelectData(sql)
                                ' Updates the existing StockMain row with today's short date and
                                ' the grid quantity. The transaction is updated only if this
                                ' returns 0, using the INI id from column 13.
                                chkinsert = db.Updatestockmain_whenCorrect(DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, DataGridView.Rows(i).Cells(9).Value, DataGridView.Rows(i).Cells(10).Value, DataGridView.Rows(i).Cells(11).Value, FormatDateTime(Now(), DateFormat.ShortDate), DataGridView.Rows(i).Cells(12).Value)
                                If chkinsert = 0 Then
                                    chkinsert = db.UpdatestockTrans_whenNoTrnsINI(DataGridView.Rows(i).Cells(13).Value, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, DataGridView.Rows(i).Cells(9).Value, DataGridView.Rows(i).Cells(10).Value, DataGridView.Rows(i).Cells(11).Value, FormatDateTime(Now(), DateFormat.ShortDate), DataGridView.Rows(i).Cells(12).Value, db.getTransactioncode(1))
                                End If
                            Else
                                ' Counting first covers an empty table. Otherwise the new id is
                                ' max + 1, so with ids 1 to 40 present the next is 41.
                                If db.SelectData("Select count(StockId) from StockMain") = 0 Then
                                    StockID = 1
                                Else
                                    StockID = db.SelectData("Select max(StockId) as mid from StockMain")
                                    StockID = StockID + 1
                                End If
                                ' A blank quantity is stored as 0.
                                chkinsert = db.insrtstockmain(StockID, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, DataGridView.Rows(i).Cells(9).Value, DataGridView.Rows(i).Cells(10).Value, DataGridView.Rows(i).Cells(11).Value, FormatDateTime(Now(), DateFormat.ShortDate), IIf(Convert.ToString(DataGridView.Rows(i).Cells(12).Value) = "", 0, DataGridView.Rows(i).Cells(12).Value))

                                If chkinsert = 0 Then
                                    curinttrnstock = 0
                                    closingstock = 0
                                    curopstock = 0
                                    transcode = db.getTransactioncode(1)
                                    ' Val takes the leading number from the cell text, so "25"
                                    ' gives 25.
                                    curopstock = IIf(Convert.ToString(DataGridView.Rows(i).Cells(12).Value) = "", 0, Val(DataGridView.Rows(i).Cells(12).Value))

                                    transcode = db.getTransactioncode(1)

                                    ' curinttrnstock is always 0 here, so a quantity of 25 gives
                                    ' 25 for inflow codes and -25 for outflow codes. Any other
                                    ' code leaves closingstock at 0.
                                    Select Case transcode
                                        Case "INI", "PUR", "SALE-RET", "PROD", "REP", "CANCELED", "TRANS-FROM", "REV"
                                            closingstock = curinttrnstock + curopstock
                                        Case "PUR-RET", "SALE", "CONS", "ISS", "REPL", "DMG", "TRANS-TO", "WRNG-ENTR"
                                            closingstock = curinttrnstock - curopstock
                                    End Select
                                    If db.SelectData("Select count(StockTransactionid) from StockTransaction") = 0 Then
                                        StockTransID = 1
                                    Else
                                        ' Uses the same max + 1 rule, applied to StockTransaction.
                                        StockTransID = db.SelectData("Select max(StockTransactionid) as mid from StockTransaction")
                                        StockTransID = StockTransID + 1
                                    End If

                                    ' The new transaction stores 0 as the interim stock, the
                                    ' entered quantity as the opening stock, and the closing stock
                                    ' worked out above.
                                    chkinsert = db.insrtstocktransact(StockTransID, DataGridView.Rows(i).Cells(6).Value, DataGridView.Rows(i).Cells(7).Value, DataGridView.Rows(i).Cells(8).Value, DataGridView.Rows(i).Cells(9).Value, DataGridView.Rows(i).Cells(10).Value, DataGridView.Rows(i).Cells(11).Value, FormatDateTime(Now(), DateFormat.ShortDate), curinttrnstock, curopstock, closingstock, transcode)
                                    If chkinsert = -1 Then
                                        ' When the transaction insert returns -1, this deletes the
                                        ' StockMain row inserted just above, so StockMain is not
                                        ' left with a row that has no transaction.
                                        db.SelectData("Delete from StockMain Where StockID=" & StockID)
                                    End If

                                End If
                            End If
                        End If
                        ' Any non-zero result from an insert or update step marks the whole run as
                        ' failed. The loop still carries on with the remaining rows.
                        If chkinsert <> 0 Then savefailed = True
                    Next

                    ' The message reports a failure if any row that reached a save step failed.
                    If Not savefailed Then
                        MsgBox("Initial Stock Updated Successfully")
                    Else
                        MsgBox("Error in Initial Stock Updation")
                    End If

                Catch ex As Exception
                    ' An exception ends the loop at the current row. Rows saved before it stay
                    ' saved.
                    MsgBox("Error in Initial Stock Updation" & vbCrLf & ex.Message)
                End Try
            Else
                MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, "Trader")
                btnclose_Click(Nothing, e)

            End If
        End If

    End Sub

End Class
