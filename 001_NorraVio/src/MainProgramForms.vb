' frmBusinessMasterCode is a form of the main program (016_WindowsApplication1): it saves the business codes and
' refreshes the main program's frmBusiness, so it can't be built into this program, and the main program can't be
' referenced from here (it starts this program). A plain window stands in so that the ITR forms' "business master"
' button opens something; the codes are kept in the main program.
Public Class frmBusinessMasterCode
    Inherits System.Windows.Forms.Form
End Class
