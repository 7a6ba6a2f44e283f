' Designer-generated half of a Windows Forms partial class, declaring the form's buttons, labels
' and picture box as control fields, plus two Boolean flags.
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from the rest of the assembly, and WithEvents lets
    ''' methods bind to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents btnvalidate As System.Windows.Forms.Button
    Friend WithEvents btnfillAudit As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents picGST As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrvCopyData As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private and start as False until code in the class sets them.
    ''' </summary>
    Dim blnComboClose As Boolean
    Dim blnCopyBSData As Boolean

End Class
