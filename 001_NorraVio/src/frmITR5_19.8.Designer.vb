Partial Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents spr80GA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80GB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80ICIE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80ICIE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch80IB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch80IB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch80IA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch80IA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchAMTC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchAMTC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSCHAMT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSCHAMT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS16A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTDS16A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprAdvanceTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdvanceTax_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchdFSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdTR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label140 As Label
    Friend WithEvents Label132 As Label
    Friend WithEvents Label128 As Label
    Friend WithEvents Label208 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents txtTotalDeduction As TextBox
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label211 As Label
    Friend WithEvents txtSITAXTotal As TextBox
End Class
