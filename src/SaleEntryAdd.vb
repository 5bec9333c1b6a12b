' Defines a Windows Forms sale-entry screen, declaring its discount, payment and party controls
' and a product-line grid with GST tax and bill value columns. The controls are declared
' WithEvents so handlers can attach to their events through Handles clauses. Private fields hold
' per-instance state such as counters, flags, totals and paging positions, each starting at its
' initializer or at the type's default. The constructor builds the controls, and Dispose releases
' the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SaleEntryAdd
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields raise events only to handlers bound by Handles or AddHandler; replacing a
    ''' field's control rebinds Handles clauses to the new control automatically.
    ''' </summary>
    Friend WithEvents txtdiscfig As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnabs As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnperc As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtdiscamt As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnmerge As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtbalanceamt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtamountpaid As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtpayableamt As System.Windows.Forms.TextBox
    Friend WithEvents btncalculate As System.Windows.Forms.Button
    Friend WithEvents txtsaletotalvalue As System.Windows.Forms.TextBox
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid's columns below are text columns except Action and del, which are image columns and
    ''' so show pictures rather than editable text.
    ''' </summary>
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtstatecode As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtoutstanding As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtgstno As System.Windows.Forms.TextBox
    Friend WithEvents txtcontactno As System.Windows.Forms.TextBox
    Friend WithEvents txtpartyaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents GodownName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prdcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quanity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proditmid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodmainid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents officeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HSNCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sgstperc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sgstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cgstperc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cgstamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTPerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents del As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Pregstrate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pRDtYPE As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These helper objects are created when the form instance is constructed, before the
    ''' constructor body runs, so each open form gets its own pair.
    ''' </summary>
    Dim cmn As clsComn = New clsComn
    Dim db As clsDB = New clsDB
    Dim chk As Integer
    ''' <summary>
    ''' This ComboBox is built in code and not declared WithEvents, so Handles clauses cannot target
    ''' it; its events would need AddHandler.
    ''' </summary>
    Dim cmb As New ComboBox
    Dim dblclick As Integer = 0
    Dim Moduleid As Integer = 0
    Dim vatamt As Double = 0
    Dim newparty As Integer = 0
    ''' <summary>
    ''' Both counters share the Integer type and start at zero, since neither has an initializer.
    ''' </summary>
    Dim PageNumber, RecordIndex As Integer
    ''' <summary>
    ''' Unlike the other state fields, fpage starts with a non-empty value rather than a default.
    ''' </summary>
    Dim fpage As String = "O"
    Dim isprinted As Integer = 0
    ''' <summary>
    ''' With no initializer, billmnid starts at 0.0.
    ''' </summary>
    Dim billmnid As Double
    Dim hasmorerecords As Integer = 0
    Dim totalamt As Double = 0
    Dim recpointer As Integer = 0
    Dim recfinished As Integer = 0
    Dim norecords As Integer = 0
    Dim totalrecords As Integer = 0
    Dim taxlabel As Integer = 0

    ''' <summary>
    ''' Private string fields start as Nothing until assigned, so readers must allow for that.
    ''' </summary>
    Private _PassedCompText As String

    Private _passedText As String

    ''' <summary>
    ''' InitializeComponent must run first; any code that touches the controls before it would find
    ''' them still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components is also Nothing when no container was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
