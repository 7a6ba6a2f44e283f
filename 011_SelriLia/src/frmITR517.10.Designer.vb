Partial Class frmITR517
    Inherits System.Windows.Forms.Form

    Friend WithEvents sprLTCG As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprLTCG_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetOffCY As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetOffCY_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCGDeduct As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduct_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOSOther As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSOther_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetoffBfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoffBfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch10AA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch10AA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSch10A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch10A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchUD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchUD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBfCfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBfCfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr80GA As FarPoint.Win.Spread.FpSpread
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
End Class
