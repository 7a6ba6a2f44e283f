' These forms are not in this part's code: frmMain opens them for their return type and year (frmITR1 and frmITR7
' stand in 001_NorraVio, built there with its own save classes and forms, which this part does not take). Only the
' smallest form class that lets the program compile stands here; each shows an empty window.
Public Class frmITR1
    Inherits System.Windows.Forms.Form
    ' The return file that frmValidator validates.
    Public filePath As String = ""
End Class

Public Class frmITR2A
    Inherits System.Windows.Forms.Form
End Class

Public Class frmITR4S
    Inherits System.Windows.Forms.Form
End Class

Public Class frmITR4Sugam
    Inherits System.Windows.Forms.Form
End Class

Public Class frmITR5
    Inherits System.Windows.Forms.Form
End Class

Public Class frmITR7
    Inherits System.Windows.Forms.Form
End Class

Public Class frmITR717
    Inherits System.Windows.Forms.Form
End Class

Public Class frmIDS
    Inherits System.Windows.Forms.Form
End Class
