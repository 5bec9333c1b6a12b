' Declares a purchase entry form. It holds a godown and a product combo box, a grid whose columns
' cover quantity, MRP, cost price, SGST, CGST and IGST percent and amount pairs, total price,
' several identifier columns and two image columns. It also has a total value box and calculate,
' submit, cancel and close buttons. Each instance owns its own helper objects and counters, which
' start fresh with every new form.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseEntryAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it creates and wires the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its handle and child controls even if disposing
        ' the component container throws.
        Try
            ' disposing is False on the finalizer path, so managed components are released only on
            ' an explicit Dispose, and components is Nothing when no designer component was added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbprodname As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbgodownid As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btncalculate As System.Windows.Forms.Button
    Friend WithEvents txtpurchtotalvalue As System.Windows.Forms.TextBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid columns are declared in pairs for tax, a percent column followed by its amount column,
    ''' with IGST adding an ID column before its pair.
    ''' </summary>
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quanity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MRP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGSTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGSTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CGSTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CGSTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IGSTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Godownid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groupid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Compid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proditmid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prodmainid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents officeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Action As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents del As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents HSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prd_Typ As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim cmn As New clsComn    'CLASS OBJECT
    Dim db As New clsDB     'CLASS OBJECT
    Dim chk As Integer      'CHECKING VALIDATE DATA
    Dim cmb As New ComboBox    'DECLARATION 

    ''' <summary>
    ''' Both counters start at zero per instance, so a reopened form never inherits a previous click
    ''' or module state.
    ''' </summary>
    Dim dblclick As Integer = 0     'DEFAULT DOUBLECLICK

    Dim Moduleid As Integer = 0 'MODULE ID FORM TOOLTAG OF SAVESALE


    Dim vatamt As Double = 0.0

    ''' <summary>
    ''' These backing strings start as Nothing until assigned, so any reader must handle Nothing.
    ''' </summary>
    Private _PassedCompText As String
    Private _passedText As String

End Class    ' FORM CLOSE
