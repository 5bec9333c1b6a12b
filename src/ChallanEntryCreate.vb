' Holds part of a Windows Forms form: designer-managed disposal, the controls it exposes as
' event-capable fields, and private state with default values. The constructor builds the controls
' through InitializeComponent, and the field initializers run before that call, so helper objects
' and counters already exist when the controls are created. Dispose releases the designer
' component container and then the base form.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChallanEntryCreate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if releasing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, not
            ' during finalization; the field stays Nothing when the designer created nothing that
            ' needs a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's window handle and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and assigning a new
    ''' control to a field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents txtofficeid As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtwarranty As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtdisclaimer As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtdrivername As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents dtdespatcheddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtdespatchedthru As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents dtorderdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtorderno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The sixteen DataGridViewTextBoxColumn fields below are the grid's column objects.
    ''' </summary>
    Friend WithEvents PrintSalegrid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' One clsComn and one clsDB instance are created for each form instance when it is
    ''' constructed.
    ''' </summary>
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Int32
    Dim cmb As New ComboBox
    Dim dblclick As Int32 = 0
    Dim Moduleid As Integer = 0
    Private _PassedCompText As String
    Private _passedText As String
    Private vatamt As Double = 0
    Private newparty As Int32 = 0
    Dim PageNumber As Integer
    Dim RecordIndex As Integer
    Dim fpage As String = "O"
    Dim isprinted As Int32 = 0
    Dim billmnid As Double
    Dim hasmorerecords As Int32 = 0
    Dim totalamt As Double = 0

    ''' <summary>
    ''' These integer counters start at zero for each new form instance.
    ''' </summary>
    Dim recpointer As Int32 = 0
    Dim recfinished As Int32 = 0
    Dim norecords As Int32 = 0
    Dim totalrecords As Int32 = 0
    Dim taxlabel As Int32 = 0

    ''' <summary>
    ''' InitializeComponent must run first, because the controls declared above stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
