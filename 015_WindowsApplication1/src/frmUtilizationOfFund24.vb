''' <summary>
''' Application of income of trusts (ITR-7) for AY 2024-25 to 2026-27, which the hub and the tax
''' details open by year. Their own screens are not part of the program; they open the latest one
''' that is, frmUtilizationOfFund23, which reads and saves by strAY.
''' </summary>
Public Class frmUtilizationOfFund24
    Inherits frmUtilizationOfFund23
End Class

Public Class frmUtilizationOfFund25
    Inherits frmUtilizationOfFund23
End Class

Public Class frmUtilizationOfFund26
    Inherits frmUtilizationOfFund23
End Class

''' <summary>The licence renewal screen that the hub opens as frmRenewalDetailsNew.</summary>
Public Class frmRenewalDetailsNew
    Inherits frmRenewalDetails
End Class
