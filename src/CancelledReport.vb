''' <summary>
''' Lists cancelled challan and sale records whose cancel date falls in a chosen range, fills a grid
''' with them and totals their bill, paid and balance amounts. The caller sets PassedText and
''' PassedcompText first, because Load checks the permission against the user id already in
''' txtUsrId. If the check fails, the form shows a message and hands control back to MainFrm through
''' btnclose_Click. btnshow_Click builds the query only when the user id is 1; it then turns office
''' and creator ids into names row by row, and GenerateUniqueData blanks office names that repeat in
''' consecutive rows.
''' </summary>
Public Class CancelledReport
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0
    Dim REPName As String = ""

    Private _PassedCompText As String
    Private _passedText As String

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Class style &H200 is CS_NOCLOSE, which disables the window's close box, so the form
            ' is normally left through btnclose, which also reopens MainFrm.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Public Property PassedText() As String
        Set(ByVal Value As String)
            _passedText = Value
            ' The value is mirrored into txtUsrId because Load and btnshow read the textbox rather
            ' than the field.
            txtUsrId.Text = _passedText
        End Set
        Get
            Return _passedText
        End Get
    End Property

    Public Property PassedcompText() As String
        Set(ByVal Value As String)
            _PassedCompText = Value
            txtofficeid.Text = _PassedCompText
        End Set
        Get
            Return _PassedCompText
        End Get
    End Property

    Private Sub CancelledReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = db.getheader
        REPName = "Cancelled Records"
        Moduleid = db.GetModuleid(db.GetReportTyp(REPName))
        ' Only a result of -1 counts as granted; any other value closes the form.
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' The reset handler is reused to set today's dates, select "all" and zero the totals.
            btncancel_Click(Nothing, e)
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, Title:="Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        Me.DataGridView.Rows.Clear()
        dtfromdate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        dttodate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        rdbtnall.Checked = True
        txtbalamt.Text = Format(Val(0), "0.00")
        txttotpdamt.Text = Format(Val(0), "0.00")
        txttotbillamt.Text = Format(Val(0), "0.00")

    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        ' After closing, the user and office ids are handed back to MainFrm so it keeps the same
        ' session.
        Me.Close()
        MainFrm.PassedText = txtUsrId.Text
        MainFrm.PassedcompText = txtofficeid.Text
        MainFrm.Show()
    End Sub

    Private Sub btnshow_Click(sender As Object, e As EventArgs) Handles btnshow.Click
        Dim str As String = ""
        Dim d1, d2 As String
        Dim tb As DataTable
        Dim i As Integer
        Dim totbillamt As Double
        Dim totpdamt As Double
        Dim totbalamt As Double
        Dim slno As String
        Dim row() As String
        If db.GetPermission(txtUsrId.Text, Moduleid, 4) = -1 Then
            ' The picker text is read as dd/MM/yyyy and rearranged to MM/dd/yyyy for the #...#
            ' date literals. Characters 3–4 become the month, 0–1 the day and 6–9 the year, so the
            ' text must be at least ten characters long.
            d1 = dtfromdate.Text.Substring(3, 2) & "/" & dtfromdate.Text.Substring(0, 2) & "/" & dtfromdate.Text.Substring(6, 4)
            d2 = dttodate.Text.Substring(3, 2) & "/" & dttodate.Text.Substring(0, 2) & "/" & dttodate.Text.Substring(6, 4)

            ' CInt throws if the user id text is not numeric.
            If CInt(txtUsrId.Text) = 1 Then
                If rdbtnall.Checked = True Then
                    str = "SELECT WhatCancelled, format(CancelDate,""dd/MM/yyyy"") as CancelDate1, OfficeID, Chall_Sale_No, format(Chall_Sale_Date,""dd/MM/yyyy"") as Chall_Sale_Date1, "
                    str = str & " TotalAmount, PaidAmount, BalanceAmount, CancelRemarks, CreatedBy"
                    str = str & " FROM CancelledRecords where (CancelDate >=#" & d1 & "# and CancelDate <=#" & d2 & "#)"
                    str = str & " ORDER BY CancelDate;"
                ElseIf rdbtnsale.Checked = True Then
                    str = "SELECT WhatCancelled, format(CancelDate,""dd/MM/yyyy"") as CancelDate1, OfficeID, Chall_Sale_No, format(Chall_Sale_Date,""dd/MM/yyyy"") as Chall_Sale_Date1, "
                    str = str & " TotalAmount, PaidAmount, BalanceAmount, CancelRemarks, CreatedBy"
                    ' WhatCancelled=2 selects sales and WhatCancelled=1 selects challans; both
                    ' date bounds are inclusive.
                    str = str & " FROM CancelledRecords  where WhatCancelled=2 and (CancelDate >=#" & d1 & "# and CancelDate <=#" & d2 & "#)"
                    str = str & " ORDER BY CancelDate;"
                ElseIf rdbtnchallan.Checked = True Then
                    str = "SELECT WhatCancelled, format(CancelDate,""dd/MM/yyyy"") as CancelDate1, OfficeID, Chall_Sale_No, format(Chall_Sale_Date,""dd/MM/yyyy"") as Chall_Sale_Date1, "
                    str = str & " TotalAmount, PaidAmount, BalanceAmount, CancelRemarks, CreatedBy"
                    str = str & " FROM CancelledRecords  where WhatCancelled=1 and (CancelDate >=#" & d1 & "# and CancelDate <=#" & d2 & "#)"
                    str = str & " ORDER BY CancelDate;"
                Else : Exit Sub
                End If
            ElseIf rdbtnall.Checked = True Then
            ElseIf rdbtnsale.Checked = True Then
            ElseIf rdbtnchallan.Checked = True Then
            Else : Exit Sub
            End If

            tb = cmn.load_datatable(str)

            If tb.Rows.Count > 0 Then
                Me.DataGridView.Rows.Clear()
                totbillamt = 0
                totpdamt = 0
                totbalamt = 0

                ' slno is a String, so 0 and slno + 1 rely on implicit conversion, which yields
                ' the numbers 1, 2, 3 and so on.
                slno = 0

                For i = 0 To tb.Rows.Count - 1
                    ReDim row(10)
                    slno = slno + 1
                    row(0) = slno
                    row(1) = db.getcompname(tb.Rows(i).Item("OfficeID").ToString)
                    row(2) = tb.Rows(i).Item("Chall_Sale_No").ToString
                    row(3) = tb.Rows(i).Item("Chall_Sale_Date1").ToString
                    row(4) = Format(Val(tb.Rows(i).Item("TotalAmount").ToString), "0.00")
                    ' Val of an empty or null field gives 0, so missing amounts add nothing to the
                    ' totals.
                    totbillamt = totbillamt + Val(tb.Rows(i).Item("TotalAmount").ToString)
                    row(5) = Format(Val(tb.Rows(i).Item("PaidAmount").ToString), "0.00")
                    totpdamt = totpdamt + Val(tb.Rows(i).Item("PaidAmount").ToString)
                    row(6) = Format(Val(tb.Rows(i).Item("BalanceAmount").ToString), "0.00")
                    totbalamt = totbalamt + Val(tb.Rows(i).Item("BalanceAmount").ToString)
                    row(7) = tb.Rows(i).Item("CancelDate1").ToString
                    row(8) = tb.Rows(i).Item("CancelRemarks").ToString
                    row(9) = db.getloginname(tb.Rows(i).Item("CreatedBy").ToString)
                    Me.DataGridView.Rows.Add(row)
                Next i

                ' This runs only in the branch where the table has rows, which guarantees that the
                ' grid row 0 read by GenerateUniqueData exists.
                GenerateUniqueData()
                txtbalamt.Text = Format(Val(totbalamt), "0.00")
                txttotpdamt.Text = Format(Val(totpdamt), "0.00")
                txttotbillamt.Text = Format(Val(totbillamt), "0.00")
            Else
                MsgBox("No records Found for this Period")
                ' When no rows are found, the grid and totals are reset so figures from an earlier
                ' search are not left showing.
                btncancel_Click(Nothing, e)
            End If
        Else
            MsgBox("You Do Not Have the Requisite Permission", MsgBoxStyle.Information, Title:="Trader")
            btnclose_Click(Nothing, e)
        End If
    End Sub

    Private Sub GenerateUniqueData()
        ' Rows are ordered by CancelDate, not by office, so only adjacent repeats collapse. For
        ' example, A, A, B, A becomes A, "", B, A.
        Dim prev_office_name As String = DataGridView.Rows(0).Cells(1).Value

        For r As Integer = 1 To DataGridView.Rows.Count - 1
            If DataGridView.Rows(r).Cells(1).Value = prev_office_name Then
                ' prev_office_name is left unchanged when a cell is blanked, so later rows are
                ' still compared against the real name.
                DataGridView.Rows(r).Cells(1).Value = String.Empty
            Else
                prev_office_name = DataGridView.Rows(r).Cells(1).Value
            End If
        Next
    End Sub

End Class
