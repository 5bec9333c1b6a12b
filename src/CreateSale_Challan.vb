' Declares the designer half of a Windows Forms window, holding fields for a sales grid, discount
' and payment inputs, command buttons, a menu strip and a few private working values. The
' constructor builds the controls first, so every control field is Nothing until that finishes.
' Dispose releases the component container before the base Form disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CreateSale_Challan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must come first: until it runs, each control field below is Nothing and
    ''' touching one throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form dispose its window and child controls even if releasing
        ' the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization; the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to each control's events, and assigning a new object
    ''' to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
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
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtamountpaid As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtpayableamt As System.Windows.Forms.TextBox
    Friend WithEvents btncalculate As System.Windows.Forms.Button
    Friend WithEvents txtsaletotalvalue As System.Windows.Forms.TextBox
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SUBMITCRTLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLOSEALTCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Columns are kept as fields so code can reach each one directly rather than by index.
    ''' </summary>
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
    ''' <summary>
    ''' Image columns show a picture per row instead of editable text; clicking one raises the
    ''' grid's cell click events with that column's index.
    ''' </summary>
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents del As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Pregstrate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pRDtYPE As System.Windows.Forms.DataGridViewTextBoxColumn

#Region " Variable declarations. "

    ''' <summary>
    ''' Class-level Dim fields are Private, and these initializers run once per form instance,
    ''' before the constructor body.
    ''' </summary>
    Dim cmn As New clsComn
    Dim db As New clsDB
    ''' <summary>
    ''' chk has no initializer, so it starts at 0 like Moduleid and dblclick.
    ''' </summary>
    Dim chk As Integer
    ''' <summary>
    ''' This ComboBox is not added to any Controls collection here, so it stays hidden unless code
    ''' adds it.
    ''' </summary>
    Dim cmb As New ComboBox
    Dim Moduleid As Integer = 0
    Dim dblclick As Integer = 0

    ''' <summary>
    ''' These strings start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private _PassedCompText As String
    Private _passedText As String

#End Region

End Class
