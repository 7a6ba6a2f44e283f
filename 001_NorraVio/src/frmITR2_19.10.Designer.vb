Partial Class frmITR2_19
    Inherits System.Windows.Forms.Form

#Region "Annx115"
    Friend WithEvents sprCGDeduction115F As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCGDeduction115F_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label323 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeduction115F As System.Windows.Forms.TextBox
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label326 As System.Windows.Forms.Label
    Friend WithEvents Label325 As System.Windows.Forms.Label
    Friend WithEvents Label324 As System.Windows.Forms.Label
#End Region

#Region "Annx80"
    Friend WithEvents Label331 As Label
    Friend WithEvents txt80CCD1BAllowable As TextBox
    Friend WithEvents txt80CCD1BAmt As TextBox
    Friend WithEvents Label330 As Label
    Friend WithEvents txt80CCD1EmployeeAllowable As TextBox
    Friend WithEvents txt80CCD1EmployeeAmt As TextBox
    Friend WithEvents Label329 As Label
    Friend WithEvents txt80CCCAllowable As TextBox
    Friend WithEvents txt80CCCAmt As TextBox
    Friend WithEvents Label328 As Label
    Friend WithEvents txt80CAllowable As TextBox
    Friend WithEvents txt80CAmt As TextBox
    Friend WithEvents Label333 As Label
    Friend WithEvents txt80CCGAllowable As TextBox
    Friend WithEvents txt80CCGAmt As TextBox
    Friend WithEvents Label332 As Label
    Friend WithEvents txt80CCD2EmployerAllowable As TextBox
    Friend WithEvents txt80CCD2EmployerAmt As TextBox
    Friend WithEvents cbo80DHealthInsuranceType As ComboBox
    Friend WithEvents txt80DAllowable As TextBox
    Friend WithEvents txt80DPreventiveHealthCheckupAmt As TextBox
    Friend WithEvents txt80DMedicalExpenditureAmt As TextBox
    Friend WithEvents txt80DHealthInsuranceAmt As TextBox
    Friend WithEvents Label336 As Label
    Friend WithEvents Label335 As Label
    Friend WithEvents Label334 As Label
    Friend WithEvents cbo80DPreventiveHealthCheckupType As ComboBox
    Friend WithEvents cbo80DMedicalExpenditureType As ComboBox
    Friend WithEvents txt80DDAllowable As TextBox
    Friend WithEvents txt80DDAmt As TextBox
    Friend WithEvents cbo80DDType As ComboBox
    Friend WithEvents Label337 As Label
    Friend WithEvents txt80EAllowable As TextBox
    Friend WithEvents txt80EAmt As TextBox
    Friend WithEvents Label339 As Label
    Friend WithEvents txt80DDBAllowable As TextBox
    Friend WithEvents txt80DDBAmt As TextBox
    Friend WithEvents cbo80DDBType As ComboBox
    Friend WithEvents Label338 As Label
    Friend WithEvents txt80EEAllowable As TextBox
    Friend WithEvents txt80EEAmt As TextBox
    Friend WithEvents Label340 As Label
    Friend WithEvents txt80GGAllowable As TextBox
    Friend WithEvents txt80GGAmt As TextBox
    Friend WithEvents Label342 As Label
    Friend WithEvents txt80GAllowable As TextBox
#End Region
End Class
