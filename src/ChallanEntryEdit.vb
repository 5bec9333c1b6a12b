' Holds the designer-side half of a Windows Forms form: the control fields, the form's private
' working state and the constructor. The constructor builds the controls through
' InitializeComponent, and the overridden Dispose releases the designer's component container
' before the base form tears down. The remaining fields only declare state and are given their
' initial values when the form is created.
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChallanEntryEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' if it was created, so a finalizer-driven call or a container that is Nothing skips
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always called last, so the base form releases its own handles after the container is
            ' cleaned up.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses on this class bind to these controls' events, and rebinds
    ''' them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtavailamt As System.Windows.Forms.TextBox
    Friend WithEvents txtcreditamt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkoffersattached As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtcstno As System.Windows.Forms.TextBox
    Friend WithEvents txtvatno As System.Windows.Forms.TextBox
    Friend WithEvents txtmobileno As System.Windows.Forms.TextBox
    Friend WithEvents txtcontactno As System.Windows.Forms.TextBox
    Friend WithEvents txtpartyaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbpartyid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnshow As System.Windows.Forms.Button
    Friend WithEvents cmbchallanid As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtsaledate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtcreditdays As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These grid column fields are separate references to DataGridViewTextBoxColumn objects, so
    ''' code can reach a column by field as well as through a grid's Columns collection.
    ''' </summary>
    Friend WithEvents SLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quanity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YNVat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATPerc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vatid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proditmid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodmainid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferSettingid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents officeid As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are Private, and each form instance gets its own new objects for the
    ''' ones declared with New.
    ''' </summary>
    Dim cmn As New clsComn
    Dim db As New clsDB
    Dim chk As Integer
    ''' <summary>
    ''' This ComboBox is created with the form but is not added to any Controls collection here, so
    ''' it is not shown unless code adds it.
    ''' </summary>
    Dim cmb As New ComboBox
    Dim dblclick As Integer = 0
    Dim Moduleid As Integer = 0
    Dim vatamt As Double = 0
    Dim newparty As Integer = 0

    ''' <summary>
    ''' As Integer fields with no initializer, PageNumber and RecordIndex start at 0 for each new
    ''' form.
    ''' </summary>
    Dim PageNumber As Integer
    Dim RecordIndex As Integer 'this is to review the recordcount under printing purpose
    Dim fpage As String = "O" ' this is to delimit the cmd_print page under first time printing and second time printing
    Dim isprinted As Integer = 0   'this is to check whether the invoice is printed once for the same invoiceno
    Dim billmnid As Double
    Dim hasmorerecords As Integer = 0
    Dim totalamt As Double = 0
    Dim recpointer As Integer = 0
    Dim recfinished As Integer = 0
    Dim norecords As Integer = 0
    Dim totalrecords As Integer = 0
    Dim taxlabel As Integer = 0
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, until they are assigned.
    ''' </summary>
    Private _PassedCompText As String
    Private _passedText As String

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because those fields stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
