<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MASTERSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMPANYDETAILSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USERSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CREATEUSERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALLOWPERMISSIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CHANGEPASSWORDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterInitialRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GROUPMASTERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UPDATEVATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UPDATESELLERCREDITLIMITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UPDATEREPORTCATEGORYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETPARAMETERSETTINGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STOCKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterOpeningStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockSummaryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransactionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ENTRIESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PURCHASEENTRIESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EDITDELETEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PURCHASERETURNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SALEENTRIESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INVOICEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADDToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CANCELToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RETURNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CHALLANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADDToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CANCELToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CREATESALEFROMCHALLANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAMAGEENTRYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GODOWNTRANSFERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ACCOUNTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RECEUTPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PAYMENTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ENTERCASHOPENINGBALANCEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CASHTRANSACTIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.REPORTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaleReprintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChallanReprintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STOCKREPORTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostPriceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaleReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SellingPriceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEDGERSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SALELEDGERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PURCHASELEDGERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXPENSELEDGERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBookLedgersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReciptPaymentDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DailyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PROFITANDLOSSStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BenchmarkProductListingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DamageListingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GodownLIstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAILYCASHBOOKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashVoucherReprintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChallanReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChallansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChallanConvertedToSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelledReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QUITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtUsrId = New System.Windows.Forms.TextBox()
        Me.txtlogname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcompid = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.MistyRose
        Me.MenuStrip1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MASTERSToolStripMenuItem, Me.STOCKToolStripMenuItem, Me.ENTRIESToolStripMenuItem, Me.ACCOUNTSToolStripMenuItem, Me.REPORTSToolStripMenuItem, Me.QUITToolStripMenuItem, Me.ABOUTToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1268, 34)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MASTERSToolStripMenuItem
        '
        Me.MASTERSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMPANYDETAILSToolStripMenuItem, Me.USERSToolStripMenuItem, Me.EnterInitialRateToolStripMenuItem, Me.GROUPMASTERToolStripMenuItem, Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem, Me.UPDATEVATToolStripMenuItem, Me.UPDATESELLERCREDITLIMITToolStripMenuItem, Me.UPDATEREPORTCATEGORYToolStripMenuItem, Me.SETPARAMETERSETTINGToolStripMenuItem, Me.DeleteTablesToolStripMenuItem})
        Me.MASTERSToolStripMenuItem.Name = "MASTERSToolStripMenuItem"
        Me.MASTERSToolStripMenuItem.Size = New System.Drawing.Size(107, 30)
        Me.MASTERSToolStripMenuItem.Text = "MASTERS"
        '
        'COMPANYDETAILSToolStripMenuItem
        '
        Me.COMPANYDETAILSToolStripMenuItem.Name = "COMPANYDETAILSToolStripMenuItem"
        Me.COMPANYDETAILSToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.COMPANYDETAILSToolStripMenuItem.Text = "COMPANY DETAILS"
        '
        'USERSToolStripMenuItem
        '
        Me.USERSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CREATEUSERToolStripMenuItem, Me.ALLOWPERMISSIONToolStripMenuItem, Me.CHANGEPASSWORDToolStripMenuItem})
        Me.USERSToolStripMenuItem.Name = "USERSToolStripMenuItem"
        Me.USERSToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.USERSToolStripMenuItem.Text = "USERS"
        '
        'CREATEUSERToolStripMenuItem
        '
        Me.CREATEUSERToolStripMenuItem.Name = "CREATEUSERToolStripMenuItem"
        Me.CREATEUSERToolStripMenuItem.Size = New System.Drawing.Size(264, 30)
        Me.CREATEUSERToolStripMenuItem.Text = "CREATE USER"
        '
        'ALLOWPERMISSIONToolStripMenuItem
        '
        Me.ALLOWPERMISSIONToolStripMenuItem.Name = "ALLOWPERMISSIONToolStripMenuItem"
        Me.ALLOWPERMISSIONToolStripMenuItem.Size = New System.Drawing.Size(264, 30)
        Me.ALLOWPERMISSIONToolStripMenuItem.Text = "ALLOW PERMISSION"
        '
        'CHANGEPASSWORDToolStripMenuItem
        '
        Me.CHANGEPASSWORDToolStripMenuItem.Name = "CHANGEPASSWORDToolStripMenuItem"
        Me.CHANGEPASSWORDToolStripMenuItem.Size = New System.Drawing.Size(264, 30)
        Me.CHANGEPASSWORDToolStripMenuItem.Text = "CHANGE PASSWORD"
        '
        'EnterInitialRateToolStripMenuItem
        '
        Me.EnterInitialRateToolStripMenuItem.Name = "EnterInitialRateToolStripMenuItem"
        Me.EnterInitialRateToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.EnterInitialRateToolStripMenuItem.Text = "CREATE GODOWN"
        '
        'GROUPMASTERToolStripMenuItem
        '
        Me.GROUPMASTERToolStripMenuItem.Name = "GROUPMASTERToolStripMenuItem"
        Me.GROUPMASTERToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.GROUPMASTERToolStripMenuItem.Text = "CREATE PRODUCT"
        '
        'CREATEBUNDLEPACKAGESETTINGToolStripMenuItem
        '
        Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem.Name = "CREATEBUNDLEPACKAGESETTINGToolStripMenuItem"
        Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem.Text = "CREATE OFFER/ PACKAGE SETTING"
        Me.CREATEBUNDLEPACKAGESETTINGToolStripMenuItem.Visible = False
        '
        'UPDATEVATToolStripMenuItem
        '
        Me.UPDATEVATToolStripMenuItem.Name = "UPDATEVATToolStripMenuItem"
        Me.UPDATEVATToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.UPDATEVATToolStripMenuItem.Text = "IGST MASTER"
        '
        'UPDATESELLERCREDITLIMITToolStripMenuItem
        '
        Me.UPDATESELLERCREDITLIMITToolStripMenuItem.Name = "UPDATESELLERCREDITLIMITToolStripMenuItem"
        Me.UPDATESELLERCREDITLIMITToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.UPDATESELLERCREDITLIMITToolStripMenuItem.Text = "UPDATE SELLER CREDIT LIMIT"
        Me.UPDATESELLERCREDITLIMITToolStripMenuItem.Visible = False
        '
        'UPDATEREPORTCATEGORYToolStripMenuItem
        '
        Me.UPDATEREPORTCATEGORYToolStripMenuItem.Name = "UPDATEREPORTCATEGORYToolStripMenuItem"
        Me.UPDATEREPORTCATEGORYToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.UPDATEREPORTCATEGORYToolStripMenuItem.Text = "UPDATE REPORT CATEGORY"
        Me.UPDATEREPORTCATEGORYToolStripMenuItem.Visible = False
        '
        'SETPARAMETERSETTINGToolStripMenuItem
        '
        Me.SETPARAMETERSETTINGToolStripMenuItem.Name = "SETPARAMETERSETTINGToolStripMenuItem"
        Me.SETPARAMETERSETTINGToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.SETPARAMETERSETTINGToolStripMenuItem.Text = "SET PARAMETER SETTING"
        Me.SETPARAMETERSETTINGToolStripMenuItem.Visible = False
        '
        'DeleteTablesToolStripMenuItem
        '
        Me.DeleteTablesToolStripMenuItem.Name = "DeleteTablesToolStripMenuItem"
        Me.DeleteTablesToolStripMenuItem.Size = New System.Drawing.Size(382, 30)
        Me.DeleteTablesToolStripMenuItem.Text = "Delete Tables"
        Me.DeleteTablesToolStripMenuItem.Visible = False
        '
        'STOCKToolStripMenuItem
        '
        Me.STOCKToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterOpeningStockToolStripMenuItem, Me.StockSummaryToolStripMenuItem1, Me.StockTransactionToolStripMenuItem1})
        Me.STOCKToolStripMenuItem.Name = "STOCKToolStripMenuItem"
        Me.STOCKToolStripMenuItem.Size = New System.Drawing.Size(79, 30)
        Me.STOCKToolStripMenuItem.Text = "STOCK"
        '
        'EnterOpeningStockToolStripMenuItem
        '
        Me.EnterOpeningStockToolStripMenuItem.Name = "EnterOpeningStockToolStripMenuItem"
        Me.EnterOpeningStockToolStripMenuItem.Size = New System.Drawing.Size(260, 30)
        Me.EnterOpeningStockToolStripMenuItem.Text = "Enter Opening Stock"
        '
        'StockSummaryToolStripMenuItem1
        '
        Me.StockSummaryToolStripMenuItem1.Name = "StockSummaryToolStripMenuItem1"
        Me.StockSummaryToolStripMenuItem1.Size = New System.Drawing.Size(260, 30)
        Me.StockSummaryToolStripMenuItem1.Text = "Stock Summary"
        '
        'StockTransactionToolStripMenuItem1
        '
        Me.StockTransactionToolStripMenuItem1.Name = "StockTransactionToolStripMenuItem1"
        Me.StockTransactionToolStripMenuItem1.Size = New System.Drawing.Size(260, 30)
        Me.StockTransactionToolStripMenuItem1.Text = "Stock Transaction"
        '
        'ENTRIESToolStripMenuItem
        '
        Me.ENTRIESToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PURCHASEENTRIESToolStripMenuItem, Me.SALEENTRIESToolStripMenuItem, Me.DAMAGEENTRYToolStripMenuItem, Me.GODOWNTRANSFERToolStripMenuItem})
        Me.ENTRIESToolStripMenuItem.Name = "ENTRIESToolStripMenuItem"
        Me.ENTRIESToolStripMenuItem.Size = New System.Drawing.Size(96, 30)
        Me.ENTRIESToolStripMenuItem.Text = "ENTRIES"
        '
        'PURCHASEENTRIESToolStripMenuItem
        '
        Me.PURCHASEENTRIESToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADDToolStripMenuItem, Me.EDITDELETEToolStripMenuItem, Me.PURCHASERETURNToolStripMenuItem})
        Me.PURCHASEENTRIESToolStripMenuItem.Name = "PURCHASEENTRIESToolStripMenuItem"
        Me.PURCHASEENTRIESToolStripMenuItem.Size = New System.Drawing.Size(267, 30)
        Me.PURCHASEENTRIESToolStripMenuItem.Text = "PURCHASE ENTRIES"
        '
        'ADDToolStripMenuItem
        '
        Me.ADDToolStripMenuItem.Name = "ADDToolStripMenuItem"
        Me.ADDToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.ADDToolStripMenuItem.Text = "ADD"
        '
        'EDITDELETEToolStripMenuItem
        '
        Me.EDITDELETEToolStripMenuItem.Name = "EDITDELETEToolStripMenuItem"
        Me.EDITDELETEToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.EDITDELETEToolStripMenuItem.Text = "EDIT"
        Me.EDITDELETEToolStripMenuItem.Visible = False
        '
        'PURCHASERETURNToolStripMenuItem
        '
        Me.PURCHASERETURNToolStripMenuItem.Name = "PURCHASERETURNToolStripMenuItem"
        Me.PURCHASERETURNToolStripMenuItem.Size = New System.Drawing.Size(255, 30)
        Me.PURCHASERETURNToolStripMenuItem.Text = "PURCHASE RETURN"
        '
        'SALEENTRIESToolStripMenuItem
        '
        Me.SALEENTRIESToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.INVOICEToolStripMenuItem, Me.CHALLANToolStripMenuItem1})
        Me.SALEENTRIESToolStripMenuItem.Name = "SALEENTRIESToolStripMenuItem"
        Me.SALEENTRIESToolStripMenuItem.Size = New System.Drawing.Size(267, 30)
        Me.SALEENTRIESToolStripMenuItem.Text = "SALE ENTRIES"
        '
        'INVOICEToolStripMenuItem
        '
        Me.INVOICEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADDToolStripMenuItem3, Me.CANCELToolStripMenuItem2, Me.RETURNToolStripMenuItem})
        Me.INVOICEToolStripMenuItem.Name = "INVOICEToolStripMenuItem"
        Me.INVOICEToolStripMenuItem.Size = New System.Drawing.Size(166, 30)
        Me.INVOICEToolStripMenuItem.Text = "INVOICE"
        '
        'ADDToolStripMenuItem3
        '
        Me.ADDToolStripMenuItem3.Name = "ADDToolStripMenuItem3"
        Me.ADDToolStripMenuItem3.Size = New System.Drawing.Size(156, 30)
        Me.ADDToolStripMenuItem3.Text = "ADD"
        '
        'CANCELToolStripMenuItem2
        '
        Me.CANCELToolStripMenuItem2.Name = "CANCELToolStripMenuItem2"
        Me.CANCELToolStripMenuItem2.Size = New System.Drawing.Size(156, 30)
        Me.CANCELToolStripMenuItem2.Text = "CANCEL"
        '
        'RETURNToolStripMenuItem
        '
        Me.RETURNToolStripMenuItem.Name = "RETURNToolStripMenuItem"
        Me.RETURNToolStripMenuItem.Size = New System.Drawing.Size(156, 30)
        Me.RETURNToolStripMenuItem.Text = "RETURN"
        '
        'CHALLANToolStripMenuItem1
        '
        Me.CHALLANToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADDToolStripMenuItem4, Me.CANCELToolStripMenuItem3, Me.CREATESALEFROMCHALLANToolStripMenuItem1})
        Me.CHALLANToolStripMenuItem1.Name = "CHALLANToolStripMenuItem1"
        Me.CHALLANToolStripMenuItem1.Size = New System.Drawing.Size(166, 30)
        Me.CHALLANToolStripMenuItem1.Text = "CHALLAN"
        Me.CHALLANToolStripMenuItem1.Visible = False
        '
        'ADDToolStripMenuItem4
        '
        Me.ADDToolStripMenuItem4.Name = "ADDToolStripMenuItem4"
        Me.ADDToolStripMenuItem4.Size = New System.Drawing.Size(341, 30)
        Me.ADDToolStripMenuItem4.Text = "ADD"
        '
        'CANCELToolStripMenuItem3
        '
        Me.CANCELToolStripMenuItem3.Name = "CANCELToolStripMenuItem3"
        Me.CANCELToolStripMenuItem3.Size = New System.Drawing.Size(341, 30)
        Me.CANCELToolStripMenuItem3.Text = "CANCEL"
        '
        'CREATESALEFROMCHALLANToolStripMenuItem1
        '
        Me.CREATESALEFROMCHALLANToolStripMenuItem1.Name = "CREATESALEFROMCHALLANToolStripMenuItem1"
        Me.CREATESALEFROMCHALLANToolStripMenuItem1.Size = New System.Drawing.Size(341, 30)
        Me.CREATESALEFROMCHALLANToolStripMenuItem1.Text = "CREATE SALE FROM CHALLAN"
        '
        'DAMAGEENTRYToolStripMenuItem
        '
        Me.DAMAGEENTRYToolStripMenuItem.Name = "DAMAGEENTRYToolStripMenuItem"
        Me.DAMAGEENTRYToolStripMenuItem.Size = New System.Drawing.Size(267, 30)
        Me.DAMAGEENTRYToolStripMenuItem.Text = "DAMAGE ENTRY"
        '
        'GODOWNTRANSFERToolStripMenuItem
        '
        Me.GODOWNTRANSFERToolStripMenuItem.Name = "GODOWNTRANSFERToolStripMenuItem"
        Me.GODOWNTRANSFERToolStripMenuItem.Size = New System.Drawing.Size(267, 30)
        Me.GODOWNTRANSFERToolStripMenuItem.Text = "GODOWN TRANSFER"
        '
        'ACCOUNTSToolStripMenuItem
        '
        Me.ACCOUNTSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RECEUTPSToolStripMenuItem, Me.PAYMENTSToolStripMenuItem, Me.ENTERCASHOPENINGBALANCEToolStripMenuItem, Me.CASHTRANSACTIONToolStripMenuItem})
        Me.ACCOUNTSToolStripMenuItem.Name = "ACCOUNTSToolStripMenuItem"
        Me.ACCOUNTSToolStripMenuItem.Size = New System.Drawing.Size(121, 30)
        Me.ACCOUNTSToolStripMenuItem.Text = "ACCOUNTS"
        '
        'RECEUTPSToolStripMenuItem
        '
        Me.RECEUTPSToolStripMenuItem.Name = "RECEUTPSToolStripMenuItem"
        Me.RECEUTPSToolStripMenuItem.Size = New System.Drawing.Size(366, 30)
        Me.RECEUTPSToolStripMenuItem.Text = "RECEIPTS"
        '
        'PAYMENTSToolStripMenuItem
        '
        Me.PAYMENTSToolStripMenuItem.Name = "PAYMENTSToolStripMenuItem"
        Me.PAYMENTSToolStripMenuItem.Size = New System.Drawing.Size(366, 30)
        Me.PAYMENTSToolStripMenuItem.Text = "PAYMENTS"
        '
        'ENTERCASHOPENINGBALANCEToolStripMenuItem
        '
        Me.ENTERCASHOPENINGBALANCEToolStripMenuItem.Name = "ENTERCASHOPENINGBALANCEToolStripMenuItem"
        Me.ENTERCASHOPENINGBALANCEToolStripMenuItem.Size = New System.Drawing.Size(366, 30)
        Me.ENTERCASHOPENINGBALANCEToolStripMenuItem.Text = "ENTER CASH OPENING BALANCE"
        Me.ENTERCASHOPENINGBALANCEToolStripMenuItem.Visible = False
        '
        'CASHTRANSACTIONToolStripMenuItem
        '
        Me.CASHTRANSACTIONToolStripMenuItem.Name = "CASHTRANSACTIONToolStripMenuItem"
        Me.CASHTRANSACTIONToolStripMenuItem.Size = New System.Drawing.Size(366, 30)
        Me.CASHTRANSACTIONToolStripMenuItem.Text = "CASH TRANSACTION"
        Me.CASHTRANSACTIONToolStripMenuItem.Visible = False
        '
        'REPORTSToolStripMenuItem
        '
        Me.REPORTSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleReprintToolStripMenuItem, Me.ChallanReprintToolStripMenuItem, Me.STOCKREPORTToolStripMenuItem, Me.PurcToolStripMenuItem, Me.SaleReportsToolStripMenuItem, Me.LEDGERSToolStripMenuItem, Me.DailyReportToolStripMenuItem, Me.PROFITANDLOSSStatementToolStripMenuItem, Me.BenchmarkProductListingToolStripMenuItem, Me.DamageListingToolStripMenuItem, Me.GodownLIstToolStripMenuItem, Me.DAILYCASHBOOKToolStripMenuItem, Me.CashVoucherReprintToolStripMenuItem, Me.ChallanReportsToolStripMenuItem, Me.CancelledReportsToolStripMenuItem})
        Me.REPORTSToolStripMenuItem.Name = "REPORTSToolStripMenuItem"
        Me.REPORTSToolStripMenuItem.Size = New System.Drawing.Size(103, 30)
        Me.REPORTSToolStripMenuItem.Text = "REPORTS"
        '
        'SaleReprintToolStripMenuItem
        '
        Me.SaleReprintToolStripMenuItem.Name = "SaleReprintToolStripMenuItem"
        Me.SaleReprintToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.SaleReprintToolStripMenuItem.Text = "Sale Reprint"
        '
        'ChallanReprintToolStripMenuItem
        '
        Me.ChallanReprintToolStripMenuItem.Name = "ChallanReprintToolStripMenuItem"
        Me.ChallanReprintToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.ChallanReprintToolStripMenuItem.Text = "Challan Reprint"
        Me.ChallanReprintToolStripMenuItem.Visible = False
        '
        'STOCKREPORTToolStripMenuItem
        '
        Me.STOCKREPORTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockSummaryToolStripMenuItem, Me.StockTransactionToolStripMenuItem})
        Me.STOCKREPORTToolStripMenuItem.Name = "STOCKREPORTToolStripMenuItem"
        Me.STOCKREPORTToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.STOCKREPORTToolStripMenuItem.Text = "Stock Report"
        Me.STOCKREPORTToolStripMenuItem.Visible = False
        '
        'StockSummaryToolStripMenuItem
        '
        Me.StockSummaryToolStripMenuItem.Name = "StockSummaryToolStripMenuItem"
        Me.StockSummaryToolStripMenuItem.Size = New System.Drawing.Size(234, 30)
        Me.StockSummaryToolStripMenuItem.Text = "Stock Summary"
        '
        'StockTransactionToolStripMenuItem
        '
        Me.StockTransactionToolStripMenuItem.Name = "StockTransactionToolStripMenuItem"
        Me.StockTransactionToolStripMenuItem.Size = New System.Drawing.Size(234, 30)
        Me.StockTransactionToolStripMenuItem.Text = "Stock Transaction"
        '
        'PurcToolStripMenuItem
        '
        Me.PurcToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PurchaseReportToolStripMenuItem, Me.CostPriceReportToolStripMenuItem})
        Me.PurcToolStripMenuItem.Name = "PurcToolStripMenuItem"
        Me.PurcToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.PurcToolStripMenuItem.Text = "Purchase Reports"
        '
        'PurchaseReportToolStripMenuItem
        '
        Me.PurchaseReportToolStripMenuItem.Name = "PurchaseReportToolStripMenuItem"
        Me.PurchaseReportToolStripMenuItem.Size = New System.Drawing.Size(233, 30)
        Me.PurchaseReportToolStripMenuItem.Text = "Purchases"
        '
        'CostPriceReportToolStripMenuItem
        '
        Me.CostPriceReportToolStripMenuItem.Name = "CostPriceReportToolStripMenuItem"
        Me.CostPriceReportToolStripMenuItem.Size = New System.Drawing.Size(233, 30)
        Me.CostPriceReportToolStripMenuItem.Text = "Cost Price Report"
        '
        'SaleReportsToolStripMenuItem
        '
        Me.SaleReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesToolStripMenuItem, Me.SellingPriceReportToolStripMenuItem})
        Me.SaleReportsToolStripMenuItem.Name = "SaleReportsToolStripMenuItem"
        Me.SaleReportsToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.SaleReportsToolStripMenuItem.Text = "Sale Reports"
        '
        'SalesToolStripMenuItem
        '
        Me.SalesToolStripMenuItem.Name = "SalesToolStripMenuItem"
        Me.SalesToolStripMenuItem.Size = New System.Drawing.Size(253, 30)
        Me.SalesToolStripMenuItem.Text = "Sales"
        '
        'SellingPriceReportToolStripMenuItem
        '
        Me.SellingPriceReportToolStripMenuItem.Name = "SellingPriceReportToolStripMenuItem"
        Me.SellingPriceReportToolStripMenuItem.Size = New System.Drawing.Size(253, 30)
        Me.SellingPriceReportToolStripMenuItem.Text = "Selling Price Report"
        '
        'LEDGERSToolStripMenuItem
        '
        Me.LEDGERSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SALELEDGERToolStripMenuItem, Me.PURCHASELEDGERToolStripMenuItem, Me.EXPENSELEDGERToolStripMenuItem, Me.CashBookLedgersToolStripMenuItem, Me.ReciptPaymentDetailsToolStripMenuItem})
        Me.LEDGERSToolStripMenuItem.Name = "LEDGERSToolStripMenuItem"
        Me.LEDGERSToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.LEDGERSToolStripMenuItem.Text = "LEDGER'S"
        '
        'SALELEDGERToolStripMenuItem
        '
        Me.SALELEDGERToolStripMenuItem.Name = "SALELEDGERToolStripMenuItem"
        Me.SALELEDGERToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.SALELEDGERToolStripMenuItem.Text = "Sale Party Ledger"
        '
        'PURCHASELEDGERToolStripMenuItem
        '
        Me.PURCHASELEDGERToolStripMenuItem.Name = "PURCHASELEDGERToolStripMenuItem"
        Me.PURCHASELEDGERToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.PURCHASELEDGERToolStripMenuItem.Text = "Purchase Party Ledger"
        '
        'EXPENSELEDGERToolStripMenuItem
        '
        Me.EXPENSELEDGERToolStripMenuItem.Name = "EXPENSELEDGERToolStripMenuItem"
        Me.EXPENSELEDGERToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.EXPENSELEDGERToolStripMenuItem.Text = "Expense Ledger"
        Me.EXPENSELEDGERToolStripMenuItem.Visible = False
        '
        'CashBookLedgersToolStripMenuItem
        '
        Me.CashBookLedgersToolStripMenuItem.Name = "CashBookLedgersToolStripMenuItem"
        Me.CashBookLedgersToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.CashBookLedgersToolStripMenuItem.Text = "Cash Book Ledgers"
        Me.CashBookLedgersToolStripMenuItem.Visible = False
        '
        'ReciptPaymentDetailsToolStripMenuItem
        '
        Me.ReciptPaymentDetailsToolStripMenuItem.Name = "ReciptPaymentDetailsToolStripMenuItem"
        Me.ReciptPaymentDetailsToolStripMenuItem.Size = New System.Drawing.Size(305, 30)
        Me.ReciptPaymentDetailsToolStripMenuItem.Text = "Receipt/ Payment Details"
        Me.ReciptPaymentDetailsToolStripMenuItem.Visible = False
        '
        'DailyReportToolStripMenuItem
        '
        Me.DailyReportToolStripMenuItem.Name = "DailyReportToolStripMenuItem"
        Me.DailyReportToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.DailyReportToolStripMenuItem.Text = "Daily Report"
        '
        'PROFITANDLOSSStatementToolStripMenuItem
        '
        Me.PROFITANDLOSSStatementToolStripMenuItem.Name = "PROFITANDLOSSStatementToolStripMenuItem"
        Me.PROFITANDLOSSStatementToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.PROFITANDLOSSStatementToolStripMenuItem.Text = "Profit And Loss Statement"
        '
        'BenchmarkProductListingToolStripMenuItem
        '
        Me.BenchmarkProductListingToolStripMenuItem.Name = "BenchmarkProductListingToolStripMenuItem"
        Me.BenchmarkProductListingToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.BenchmarkProductListingToolStripMenuItem.Text = "Benchmark Product Listing"
        '
        'DamageListingToolStripMenuItem
        '
        Me.DamageListingToolStripMenuItem.Name = "DamageListingToolStripMenuItem"
        Me.DamageListingToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.DamageListingToolStripMenuItem.Text = "Damage Listing"
        '
        'GodownLIstToolStripMenuItem
        '
        Me.GodownLIstToolStripMenuItem.Name = "GodownLIstToolStripMenuItem"
        Me.GodownLIstToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.GodownLIstToolStripMenuItem.Text = "Godown List"
        '
        'DAILYCASHBOOKToolStripMenuItem
        '
        Me.DAILYCASHBOOKToolStripMenuItem.Name = "DAILYCASHBOOKToolStripMenuItem"
        Me.DAILYCASHBOOKToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.DAILYCASHBOOKToolStripMenuItem.Text = "DAILY CASH BOOK"
        Me.DAILYCASHBOOKToolStripMenuItem.Visible = False
        '
        'CashVoucherReprintToolStripMenuItem
        '
        Me.CashVoucherReprintToolStripMenuItem.Name = "CashVoucherReprintToolStripMenuItem"
        Me.CashVoucherReprintToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.CashVoucherReprintToolStripMenuItem.Text = "Cash Voucher Reprint"
        Me.CashVoucherReprintToolStripMenuItem.Visible = False
        '
        'ChallanReportsToolStripMenuItem
        '
        Me.ChallanReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChallansToolStripMenuItem, Me.ChallanConvertedToSaleToolStripMenuItem})
        Me.ChallanReportsToolStripMenuItem.Name = "ChallanReportsToolStripMenuItem"
        Me.ChallanReportsToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.ChallanReportsToolStripMenuItem.Text = "Challan Reports"
        Me.ChallanReportsToolStripMenuItem.Visible = False
        '
        'ChallansToolStripMenuItem
        '
        Me.ChallansToolStripMenuItem.Name = "ChallansToolStripMenuItem"
        Me.ChallansToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.ChallansToolStripMenuItem.Text = "Challans"
        '
        'ChallanConvertedToSaleToolStripMenuItem
        '
        Me.ChallanConvertedToSaleToolStripMenuItem.Name = "ChallanConvertedToSaleToolStripMenuItem"
        Me.ChallanConvertedToSaleToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.ChallanConvertedToSaleToolStripMenuItem.Text = "Challans Converted to Sale"
        '
        'CancelledReportsToolStripMenuItem
        '
        Me.CancelledReportsToolStripMenuItem.Name = "CancelledReportsToolStripMenuItem"
        Me.CancelledReportsToolStripMenuItem.Size = New System.Drawing.Size(314, 30)
        Me.CancelledReportsToolStripMenuItem.Text = "Cancelled Records Report"
        '
        'QUITToolStripMenuItem
        '
        Me.QUITToolStripMenuItem.Name = "QUITToolStripMenuItem"
        Me.QUITToolStripMenuItem.Size = New System.Drawing.Size(98, 30)
        Me.QUITToolStripMenuItem.Text = "LOGOUT"
        '
        'ABOUTToolStripMenuItem
        '
        Me.ABOUTToolStripMenuItem.Name = "ABOUTToolStripMenuItem"
        Me.ABOUTToolStripMenuItem.Size = New System.Drawing.Size(87, 30)
        Me.ABOUTToolStripMenuItem.Text = "ABOUT"
        '
        'txtUsrId
        '
        Me.txtUsrId.Location = New System.Drawing.Point(12, 38)
        Me.txtUsrId.Name = "txtUsrId"
        Me.txtUsrId.Size = New System.Drawing.Size(47, 20)
        Me.txtUsrId.TabIndex = 16
        Me.txtUsrId.Visible = False
        '
        'txtlogname
        '
        Me.txtlogname.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlogname.Location = New System.Drawing.Point(1013, 5)
        Me.txtlogname.Name = "txtlogname"
        Me.txtlogname.ReadOnly = True
        Me.txtlogname.Size = New System.Drawing.Size(150, 23)
        Me.txtlogname.TabIndex = 15
        Me.txtlogname.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.MistyRose
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(912, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Logged As :"
        '
        'txtcompid
        '
        Me.txtcompid.Location = New System.Drawing.Point(12, 63)
        Me.txtcompid.Name = "txtcompid"
        Me.txtcompid.Size = New System.Drawing.Size(47, 20)
        Me.txtcompid.TabIndex = 30
        Me.txtcompid.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Location = New System.Drawing.Point(321, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 13
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1268, 742)
        Me.Controls.Add(Me.txtcompid)
        Me.Controls.Add(Me.txtUsrId)
        Me.Controls.Add(Me.txtlogname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "MainFrm"
        Me.Text = "MainFrm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MASTERSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents USERSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CREATEUSERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ALLOWPERMISSIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHANGEPASSWORDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterInitialRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GROUPMASTERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ENTRIESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PURCHASEENTRIESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ADDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PURCHASERETURNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DAMAGEENTRYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SALEENTRIESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACCOUNTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RECEUTPSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PAYMENTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents REPORTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STOCKREPORTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostPriceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SellingPriceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BenchmarkProductListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleReprintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEDGERSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SALELEDGERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PURCHASELEDGERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXPENSELEDGERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DailyReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PROFITANDLOSSStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DamageListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QUITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UPDATEVATToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtUsrId As System.Windows.Forms.TextBox
    Friend WithEvents txtlogname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents COMPANYDETAILSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EDITDELETEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CREATEBUNDLEPACKAGESETTINGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UPDATESELLERCREDITLIMITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GodownLIstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UPDATEREPORTCATEGORYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ENTERCASHOPENINGBALANCEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CASHTRANSACTIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DAILYCASHBOOKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashVoucherReprintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashBookLedgersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtcompid As System.Windows.Forms.TextBox
    Friend WithEvents ReciptPaymentDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABOUTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChallanReprintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChallanReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChallansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChallanConvertedToSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelledReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SETPARAMETERSETTINGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GODOWNTRANSFERToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STOCKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterOpeningStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockSummaryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTransactionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INVOICEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ADDToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CANCELToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHALLANToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ADDToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CANCELToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CREATESALEFROMCHALLANToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RETURNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
