Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PurCreditTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurReCashTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurReCreditTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurOrderTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiveVouTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommActivityTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovItmTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComMovVarTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebtReconstTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthCustBlncRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalManTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SManSalesTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailVatStatmentTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PXChargeMenuTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuListsTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarsTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarlineTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShrPolictTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShipInvTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PursCashPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesCreditPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReCashPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReCreditPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PursCreditPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PursReCashPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PursReCreditPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QutionPrntDTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProtectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddIndAccTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurActivityTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportItemFromExcelTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarsReportsTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarsDefDaraTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustInfoRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarDelegTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraficTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mturtyVouTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPrepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MntOrdRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminCtrlTSM As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CArcheiveTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalcTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpnVouTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrnchsTSM As System.Windows.Forms.ToolStripMenuItem
End Class
