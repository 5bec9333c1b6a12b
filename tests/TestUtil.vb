Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens forms as MainFrm does and answers the modal boxes they raise: a timer running inside the
' modal loop records each box (its message, or the dialog's type name) and closes it.
Public Module TestUtil
    Public ReadOnly Boxes As New List(Of String)
    Private ReadOnly replies As New Queue(Of DialogResult)
    Private timer As Timer
    Private ReadOnly shown As New Dictionary(Of Form, Integer)

    ' The program keeps its database beside the running exe (under dotnet test, the test host's), and
    ' makes it from Trader.sql there when it is missing.
    Public Sub FreshDb()
        Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Dispose())
        For Each ext As String In {"", "-wal", "-shm"}
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Trader.accdb" & ext))
        Next
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Trader.sql"), IO.Path.Combine(Application.StartupPath, "Trader.sql"), True)
        Boxes.Clear()
        replies.Clear()
        shown.Clear()
        If timer Is Nothing Then
            timer = New Timer With {.Interval = 20}
            AddHandler timer.Tick, AddressOf CloseModal
            timer.Start()
        End If
    End Sub

    Public Sub Answer(ParamArray answers() As DialogResult)
        Array.ForEach(answers, AddressOf replies.Enqueue)
    End Sub

    Public Function Open(Of F As {Form, New})() As F
        Dim frm As New F()
        CallByName(frm, "PassedText", CallType.Let, "1")
        CallByName(frm, "PassedcompText", CallType.Let, "1")
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' A user's action on a control (leaving it, a key, a click on a grid cell), as the control raises it.
    Public Sub Raise(ByVal c As Object, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' Keys as a user types them into a control, handed on as the message loop hands on the keyboard's
    ' messages: a character (KeyPress), or vbCr / vbTab for the Enter and Tab keys (KeyDown, then the
    ' Enter key's character). The control is focused first, as a click on it does.
    Public Sub Type(ByVal c As Control, ByVal keys As String)
        c.Focus()
        For Each k As Char In keys
            If k = vbCr Or k = vbTab Then Send(c, &H100, If(k = vbCr, Windows.Forms.Keys.Enter, Windows.Forms.Keys.Tab))
            If k <> vbTab Then Send(c, &H102, AscW(k))
            Application.DoEvents()
        Next
    End Sub

    ' An entry the user clicks in a combo's drop-down list, as the list hands it to the combo.
    Public Sub PickFromList(ByVal c As ComboBox, ByVal name As String)
        c.SelectedIndex = c.FindStringExact(name)
        Raise(c, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ' A left click on a control.
    Public Sub Click(ByVal c As Control)
        Send(c, &H201, 0)
        Application.DoEvents()
    End Sub

    ' A message handed on as the message loop hands it on: to the program's message filters, to the
    ' control's preprocessing, then to the control.
    Public Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal wparam As Integer)
        Dim m As Message = Message.Create(c.Handle, msg, New IntPtr(wparam), IntPtr.Zero)
        If Application.FilterMessage(m) OrElse c.PreProcessControlMessage(m) = PreProcessControlState.MessageProcessed Then Return
        Dim args() As Object = {m}
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, args)
    End Sub

    Public Function Rows(ByVal sql As String) As DataTable
        Return New clsComn().load_datatable(sql)
    End Function

    Private Sub CloseModal(sender As Object, e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not frm.Modal OrElse Not frm.Visible Then Continue For
            Dim text As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing Then
                ' Another dialog stays up for a few ticks (a print preview renders its pages then) and is
                ' answered with the next reply given, else through its own Close button, as a user leaves it.
                If Not shown.ContainsKey(frm) Then shown(frm) = 0
                shown(frm) += 1
                If shown(frm) < 10 Then Continue For
                shown.Remove(frm)
                Boxes.Add(frm.GetType().Name)
                Dim btnclose As Button = frm.Controls.Find("btnclose", True).OfType(Of Button).FirstOrDefault()
                If replies.Count > 0 Then
                    frm.DialogResult = replies.Dequeue()
                ElseIf btnclose IsNot Nothing Then
                    ' Posted, so that boxes the close raises are answered by later ticks.
                    frm.BeginInvoke(New Action(AddressOf btnclose.PerformClick))
                Else
                    frm.Close()
                End If
            Else
                Boxes.Add(CStr(text.GetValue(frm)))
                Dim yesNo As Boolean = frm.Controls.OfType(Of Button).Any(Function(b) b.Text.Contains("Yes"))
                frm.DialogResult = If(replies.Count > 0, replies.Dequeue(), If(yesNo, DialogResult.Yes, DialogResult.OK))
            End If
        Next
    End Sub
End Module
