' Declares the controls of a Windows Forms form, as one part of a partial class: text boxes, combo
' boxes, labels, buttons, a check box, group boxes, and FarPoint Spread grids, each grid with a
' SheetView field beside it. Every field is declared WithEvents, so any method of this class can
' bind to a control's events with a Handles clause. Assigning a new control to a field moves those
' handlers to that control. The fields are Friend, so other code in the same assembly can also
' reach them.
Partial Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three text boxes and the three combo boxes below share the suffixes Medical,
    ''' Preventive and Health, but the declarations do not link them to each other.
    ''' </summary>
    Friend WithEvents txt80DMedical As System.Windows.Forms.TextBox
    Friend WithEvents txt80DPreventive As System.Windows.Forms.TextBox
    Friend WithEvents txt80DHealth As System.Windows.Forms.TextBox
    Friend WithEvents cbo80DPreventive As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DMedical As System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DHealth As System.Windows.Forms.ComboBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label340 As System.Windows.Forms.Label
    Friend WithEvents Label341 As System.Windows.Forms.Label
    Friend WithEvents Label342 As System.Windows.Forms.Label
    ''' <summary>
    ''' A SheetView field is only a reference. Code that reads cells through it depends on it being
    ''' set to a sheet that belongs to the grid declared beside it.
    ''' </summary>
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label343 As System.Windows.Forms.Label
    Friend WithEvents Label344 As System.Windows.Forms.Label
    Friend WithEvents sprOtherExemptDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherExemptDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCGDeduction115F_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label336 As System.Windows.Forms.Label
    Friend WithEvents Label338 As System.Windows.Forms.Label
    Friend WithEvents Label339 As System.Windows.Forms.Label
    Friend WithEvents txtTotalOtherAllowance As System.Windows.Forms.TextBox
    Friend WithEvents btnSavePL As System.Windows.Forms.Button
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents txtOSotherinterest As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As System.Windows.Forms.TextBox
    Friend WithEvents Label355 As System.Windows.Forms.Label
    Friend WithEvents Label356 As System.Windows.Forms.Label
    Friend WithEvents Label357 As System.Windows.Forms.Label
    Friend WithEvents Label358 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on, control types are written without a namespace, which compiles only when
    ''' System.Windows.Forms is imported.
    ''' </summary>
    Friend WithEvents chkAutoCalculatrDEM As CheckBox
    Friend WithEvents txtSITotInc As TextBox
    Friend WithEvents btnSaveToComputation As Button
    ''' <summary>
    ''' WithEvents fields start as Nothing, so a Handles clause on btnSal172 or its siblings raises
    ''' nothing until a control is assigned to the field.
    ''' </summary>
    Friend WithEvents grbSal172 As GroupBox
    Friend WithEvents btnSal172 As Button
    Friend WithEvents sprSal172 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSal172_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbSal173 As GroupBox
    Friend WithEvents btnSal173 As Button
    Friend WithEvents sprSal173 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSal173_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbSal171 As GroupBox
    Friend WithEvents btnSal171 As Button
    Friend WithEvents sprsal171 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprsal171_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotalGrossSalary As TextBox
    Friend WithEvents Label294 As Label
    Friend WithEvents Label359 As Label
    Friend WithEvents txtDeductionUS16 As TextBox
    Friend WithEvents txtSal16ii As TextBox
    Friend WithEvents txtSal16iii As TextBox
End Class
