Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlQuantitativeDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlBusinessOI As System.Windows.Forms.Panel
    Friend WithEvents pnlBusinessOrganisation As System.Windows.Forms.Panel
    Friend WithEvents pnlAuditorDtails As System.Windows.Forms.Panel
    Friend WithEvents sprBusinessOI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBusinessOI_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlShareholderInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlKeyPersons As System.Windows.Forms.Panel
    Friend WithEvents sprKeyPersons As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprKeyPersons_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprShareholderInfo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprShareholderInfo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTrading As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTrading_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprFinishedManufacturing As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFinishedManufacturing_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprRawManufacturing As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRawManufacturing_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFinishedManufacturing As System.Windows.Forms.Label
    Friend WithEvents lblRawManufacturing As System.Windows.Forms.Label
    Friend WithEvents lblTrading As System.Windows.Forms.Label
    Friend WithEvents lblKeyPerson As System.Windows.Forms.Label
    Friend WithEvents sprAuditorDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditorDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHoldingCpy As System.Windows.Forms.Label
    Friend WithEvents sprSubsidiary As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiary_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSubsisiaryCpy As System.Windows.Forms.Label
    Friend WithEvents sprHolding As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHolding_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboCompanyNature As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCopyHoldingDetails As System.Windows.Forms.Button
    Friend WithEvents sprAmalgamatedCpy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAmalgamatedCpy_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprResultingCpy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprResultingCpy_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
