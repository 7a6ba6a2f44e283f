Partial Class frmodbc
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnShowCompany As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprTB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotCredit As System.Windows.Forms.TextBox
    Friend WithEvents txtTotDebit As System.Windows.Forms.TextBox
    Friend WithEvents txtDifDebCre As System.Windows.Forms.TextBox
    Friend WithEvents sprCompanyList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCompanyList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbTreeView As System.Windows.Forms.GroupBox
    Friend WithEvents tvBalanceSheet As System.Windows.Forms.TreeView
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCollapse As System.Windows.Forms.Button
    Friend WithEvents grbCompany As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnCancle As System.Windows.Forms.Button
    Friend WithEvents btnBalanceSheet As System.Windows.Forms.Button
    Friend WithEvents btnProfitLoss As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents grbTreeViewPL As System.Windows.Forms.GroupBox
    Friend WithEvents tvPL As System.Windows.Forms.TreeView
End Class
