Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.DataGridView
Public Class clsComn
    Dim sql As String
    Dim path As String

    Dim dt As New DataTable

#Region "Connection..."
    Public Function Conn() As String
        path = "Provider = Microsoft.ACE.OLEDB.12.0; Data Source =" & (Application.StartupPath) & "\Trader.accdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Return path
    End Function

    Public Function Connect() As String
        path = "Provider = Microsoft.ACE.OLEDB.12.0; Data Source =" & (Application.StartupPath) & "\NACash.accdb ; Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Return path
    End Function
#End Region

#Region "Display Set..."
    Public Sub Blank(ByVal frm As System.Windows.Forms.GroupBox)
        Dim c As Control
        For Each c In frm.Controls
            If TypeOf c Is TextBox _
            OrElse TypeOf c Is ComboBox _
            OrElse TypeOf c Is DateTimePicker Then
                c.Text = ""
            End If
        Next c
    End Sub
    Public Sub forecolor(ByVal frm As System.Windows.Forms.GroupBox)
        Dim c As Control
        For Each c In frm.Controls
            If TypeOf c Is Label Then
                c.ForeColor = White
            End If
        Next c
    End Sub
    Public Sub Enble(ByVal frm As System.Windows.Forms.Form)
        Dim c As Control
        For Each c In frm.Controls
            If TypeOf c Is TextBox _
            OrElse TypeOf c Is ComboBox _
            OrElse TypeOf c Is Label _
            OrElse TypeOf c Is DateTimePicker _
            OrElse TypeOf c Is DataGridView _
            OrElse TypeOf c Is RadioButton Then
                c.Enabled = True
            Else
                c.Enabled = False
            End If
        Next c
    End Sub
    Public Sub Disble(ByVal frm As System.Windows.Forms.Form)
        Dim c As Control
        For Each c In frm.Controls
            If TypeOf c Is TextBox _
            OrElse TypeOf c Is ComboBox _
            OrElse TypeOf c Is DateTimePicker _
            OrElse TypeOf c Is DataGridView _
            OrElse TypeOf c Is RadioButton Then
                c.Enabled = False
            Else
                c.Enabled = True
            End If
        Next c
    End Sub
#End Region

#Region "Date Set..."
    Public Function DtStr(ByVal dtpick As DateTimePicker) As Integer
        DtStr = Convert.ToInt32(dtpick.Text.Substring(6, 4) & dtpick.Text.Substring(3, 2) & dtpick.Text.Substring(0, 2))
    End Function
    Public Function StrDt(ByVal dt As String) As String
        StrDt = dt.Substring(6, 2) & "/" & dt.Substring(4, 2) & "/" & dt.Substring(0, 4)
    End Function
#End Region

#Region "Auto Code Get..."
    Public Sub AutoCode(ByVal txt As TextBox, ByVal fld As String, ByVal tbl As String, ByVal cond As String)
        Try
            sql = "select max(" & fld & ") from " & tbl & " " & cond
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(sql, Conn)
            dt.Clear()
            da.Fill(dt)
            If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull(0) Then
                txt.Tag = dt.Rows(0)(0)
                txt.Tag = Val(txt.Tag) + 1
            Else
                txt.Tag = Val(1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Trader")
        End Try
    End Sub
#End Region

#Region "Common Property Set..."
    Public Sub Common(ByVal GridShow As DataGridView, ByVal cmb As ComboBox, ByVal frm As System.Windows.Forms.Form)
        frm.MaximizeBox = False
        frm.MinimizeBox = False
        frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
        frm.KeyPreview = True
        frm.BackColor = LightSeaGreen
        frm.StartPosition = FormStartPosition.CenterScreen

        cmb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmb.AutoCompleteSource = AutoCompleteSource.ListItems
        cmb.FlatStyle = FlatStyle.Popup

        GridShow.RowHeadersVisible = False
        GridShow.AutoResizeColumns()
        GridShow.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        GridShow.AllowUserToAddRows = False
        GridShow.AllowUserToDeleteRows = False
        GridShow.AllowUserToResizeRows = False
        GridShow.BorderStyle = BorderStyle.None
        GridShow.BackgroundColor = PaleTurquoise
        GridShow.Cursor = Cursors.Hand

        Dim c As Control
        For Each c In frm.Controls
            If TypeOf c Is TextBox _
             OrElse TypeOf c Is ComboBox _
             OrElse TypeOf c Is DateTimePicker _
             OrElse TypeOf c Is DataGridView Then
                c.BackColor = White
            End If
        Next c
    End Sub
#End Region

#Region "DataGrid Set..."
    Public Sub GetGridData(ByVal fld As String, ByVal tbl As String, ByVal cond As String, ByVal grd As DataGridView)
        Try

            grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            Dim bs As New BindingSource

            grd.DataSource = bs

            sql = "select " & fld & " from " & tbl & " " & cond

            Dim con1 As New OleDbConnection(Conn())
            Dim ds As New DataSet
            Dim Da As New OleDbDataAdapter(sql, con1)
            Da.Fill(ds, tbl)

            bs.DataSource = ds
            bs.DataMember = tbl

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Trader")
        End Try
    End Sub
#End Region

#Region "ComboBox Set..."
    Public Sub GetComboData(ByVal fld As String, ByVal tbl As String, ByVal cond As String, ByVal cmb As ComboBox)
        Try

            Dim bs As New BindingSource

            cmb.DataSource = bs

            sql = "select " & fld & " from " & tbl & " " & cond

            Dim con1 As New OleDbConnection(Conn())
            Dim ds As New DataSet
            Dim Da As New OleDbDataAdapter(sql, con1)

            Da.Fill(ds, tbl)

            bs.DataSource = ds
            bs.DataMember = tbl

            cmb.DisplayMember = fld

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Trader")
        End Try
    End Sub
#End Region

#Region "ComboBox Pick..."
    ' Mono's combo box is not Windows' in ways that the forms meet. Text typed or taken from the
    ' suggestions selects no entry until the box is left, and the character of Enter or of a Ctrl key,
    ' which types nothing, unselects it again, so SelectedValue is empty; here the box selects the entry
    ' it shows on Enter and on leaving, as Windows' auto-complete does. Once the user typed in it, the box
    ' hands Enter to its suggestions, shown or not, and the form never sees the key; here the suggestions
    ' are set aside for the Enter key. An entry picked from the list that was selected already behind a
    ' blanked text is not shown; here it is. And a click in the text of a box that has the focus moves the
    ' focus into the text box inside it, so the box raises LostFocus as if it were left; such a click is
    ' kept from the text box. A click in the text of a box that has no focus gives the focus to the box,
    ' then to its text box, so the box raises LostFocus too; and Mono raises LostFocus when a window gives
    ' up the focus, even when another window does so after a form opens. Here a click gives the box the
    ' focus first and is kept from the box when a LostFocus handler sent that focus elsewhere, and the
    ' form's own LostFocus handlers run only when the focus has gone elsewhere (they are found under
    ' Mono's key of the event; Windows has none, and needs none).
    Private Shared clickFilter As ComboClick
    Private Shared ReadOnly lostFocusKey As Reflection.FieldInfo = GetType(Control).GetField("LostFocusEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)

    Public Sub ComboPick(ByVal ctl As Control)
        If clickFilter Is Nothing Then
            clickFilter = New ComboClick
            Application.AddMessageFilter(clickFilter)
        End If
        For Each c As Control In ctl.Controls
            If TypeOf c Is ComboBox Then
                AddHandler c.PreviewKeyDown, AddressOf PickOnEnter
                AddHandler c.Leave, Sub(s, e) PickShown(s)
                AddHandler c.KeyPress, Sub(s, e) e.Handled = e.Handled Or (e.KeyChar < " "c And e.KeyChar <> vbBack)
                AddHandler CType(c, ComboBox).SelectionChangeCommitted, Sub(s, e) PickListed(s)
                If lostFocusKey IsNot Nothing Then LostOnLeave(c)
            End If
            ComboPick(c)
        Next
    End Sub

    Private Sub LostOnLeave(ByVal cmb As ComboBox)
        Dim key As Object = lostFocusKey.GetValue(Nothing)
        Dim events As ComponentModel.EventHandlerList = GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cmb)
        If events(key) Is Nothing Then Return
        For Each h As EventHandler In events(key).GetInvocationList()
            If h.Target Is cmb.FindForm() Then
                events.RemoveHandler(key, h)
                AddHandler cmb.LostFocus, Sub(s, e) If Not cmb.ContainsFocus Then h(s, e)
            End If
        Next
    End Sub

    Private Sub PickShown(ByVal cmb As ComboBox)
        Dim i As Integer = cmb.FindStringExact(cmb.Text)
        If i <> -1 And i <> cmb.SelectedIndex Then cmb.SelectedIndex = i
    End Sub

    Private Sub PickOnEnter(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        Dim cmb As ComboBox = sender
        If e.KeyCode <> Keys.Enter Then Return
        PickShown(cmb)
        Dim mode As AutoCompleteMode = cmb.AutoCompleteMode
        If mode <> AutoCompleteMode.None Then
            cmb.AutoCompleteMode = AutoCompleteMode.None
            cmb.BeginInvoke(New Action(Sub() cmb.AutoCompleteMode = mode))
        End If
    End Sub

    Private Sub PickListed(ByVal cmb As ComboBox)
        Dim i As Integer = cmb.SelectedIndex
        If cmb.Text <> cmb.GetItemText(cmb.SelectedItem) Then
            cmb.SelectedIndex = -1
            cmb.SelectedIndex = i
        End If
    End Sub

    Private Class ComboClick
        Implements IMessageFilter
        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim c As Control = Control.FromHandle(m.HWnd)
            If m.Msg <> &H201 OrElse c Is Nothing Then Return False
            Dim cmb As ComboBox = If(TypeOf c Is ComboBox, c, TryCast(c.Parent, ComboBox))
            If cmb Is Nothing Then Return False
            cmb.Focus()
            Return c IsNot cmb OrElse Not cmb.Focused
        End Function
    End Class
#End Region

#Region "Number Only Allow..."
    Function onlynumber(ByVal frm As System.Windows.Forms.Form, ByVal tx As System.Windows.Forms.TextBox, ByVal pstrchar As String) As Boolean
        If (pstrchar = "." And InStr(tx.Text, ".")) Then
            Return True
        End If
        onlynumber = (pstrchar <> ".") And (pstrchar <> vbBack) _
                         AndAlso CBool(IIf(IsNumeric(pstrchar), False, True))
    End Function

#End Region

#Region "Email Validation..."
    Public Function isEmail(ByVal semail As String) As Boolean
        Dim expr As String = "^[-a-zA-Z0-9][-.a-zA-Z0-9]*@[-.a-zA-Z0-9]+(\.[-.a-zA-Z0-9]+)*\.(com|edu|info|gov|int|mil|net|org|biz|name|museum|coop|aero|pro|tv|[a-zA-Z]{2})$"
        Dim reg As New Regex(expr, RegexOptions.IgnorePatternWhitespace)
        Dim flagEmail As Boolean = False
        If String.IsNullOrEmpty(semail) Then
            flagEmail = False
        Else
            flagEmail = reg.IsMatch(semail)
        End If
        Return flagEmail
    End Function
#End Region

#Region "Load Combo..."
    Public Sub load_combo(ByVal sql As String, ByVal cmb As ComboBox, ByVal datafld As String, ByVal valuefld As String)
        Dim connobj As New clsDB
        Dim dataAdapter As OleDbDataAdapter
        Dim Connection As OleDbConnection
        Connection = New OleDbConnection(connobj.GetConnection)
        Dim data As New DataTable
        dataAdapter = New OleDbDataAdapter(sql, Connection)
        cmb.DataSource = Nothing

        Try
            data.Clear()
            dataAdapter.Fill(data)
            cmb.DataSource = data
            cmb.ValueMember = valuefld
            cmb.DisplayMember = datafld
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cmb.AutoCompleteSource = AutoCompleteSource.ListItems
        cmb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmb.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub
    Public Sub load_comboAll(ByVal sql As String, ByVal cmb As ComboBox, ByVal datafld As String, ByVal valuefld As String)
        Dim connobj As New clsDB
        Dim dataAdapter As OleDbDataAdapter
        Dim Connection As OleDbConnection
        Connection = New OleDbConnection(connobj.GetConnection)
        Dim data As New DataTable
        dataAdapter = New OleDbDataAdapter(sql, Connection)
        cmb.DataSource = Nothing

        Try
            data.Clear()
            dataAdapter.Fill(data)
            Dim dr As DataRow = data.NewRow
            dr(datafld) = "All"
            data.Rows.InsertAt(dr, 0)
            cmb.DataSource = data
            cmb.ValueMember = valuefld
            cmb.DisplayMember = datafld
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cmb.AutoCompleteSource = AutoCompleteSource.ListItems
        cmb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmb.DropDownStyle = ComboBoxStyle.DropDown

    End Sub
#End Region

#Region "Load DataTable..."
    Public Function load_datatable(ByVal sql As String) As DataTable
        Dim connobj As New clsDB
        Dim DataA As OleDbDataAdapter
        Dim Conn As OleDbConnection
        Conn = New OleDbConnection(connobj.GetConnection)
        Dim data As New DataTable
        DataA = New OleDbDataAdapter(sql, Conn)
        Try
            data.Clear()
            DataA.Fill(data)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return data
    End Function

    ' The same, with the values of the query's ? parameters.
    Public Function load_datatable(ByVal sql As String, ByVal values As List(Of Object)) As DataTable
        Dim DataA As New OleDbDataAdapter(sql, New clsDB().GetConnection)
        For Each v As Object In values
            DataA.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim data As New DataTable
        Try
            DataA.Fill(data)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return data
    End Function

    Public Function load_NACashdatatable(ByVal sql As String) As DataTable
        Dim connobj As New clsDB
        Dim DataA As OleDbDataAdapter
        Dim Conn As OleDbConnection
        Conn = New OleDbConnection(connobj.GetIMP_EXP_Connection)
        Dim data As New DataTable
        DataA = New OleDbDataAdapter(sql, Conn)
        Try
            data.Clear()
            DataA.Fill(data)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return data
    End Function
#End Region

End Class
