<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm10IEAReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Long is 64-bit, so this field can hold values beyond the Integer range. It starts at 0 until
    ''' code assigns it. Although it is Private, every other part of this Partial class can read and
    ''' write it, because all parts compile into one class.
    ''' </summary>
    Private intRowId As Long

    ''' <summary>
    ''' This is a separate field from intRowId, so each keeps its own value. It also starts at 0
    ''' until assigned.
    ''' </summary>
    Private intRowId1 As Long

End Class
