Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ' The "AIS" label that 016's designer of frmCapitalGain creates and places, and 015's
    ' declarations leave out.
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
