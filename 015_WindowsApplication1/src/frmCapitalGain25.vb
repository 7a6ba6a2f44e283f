' Declares part of a Windows Forms form class: WithEvents fields for its buttons, links, labels,
' check boxes, picture boxes, menu items and combo box, plus form-level fields holding asset,
' exemption, index and flag state for the form's methods.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1.BL
Imports MySql.Data.MySqlClient
Imports RestSharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach to these controls, and assigning a new
    ''' control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents btnImpAISJson As System.Windows.Forms.Button
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCGLinks As Button
    Friend WithEvents grbCGLink As GroupBox
    Friend WithEvents picExit As PictureBox
    Friend WithEvents lblNewCG As Label
    Friend WithEvents DeleteAllCapitalGainDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents PicCGNew As PictureBox
    Friend WithEvents chkLTCG112AOnly As CheckBox
    Friend WithEvents lnkTaxProCGCalc As LinkLabel
    Friend WithEvents txtTotalImprovementCost As System.Windows.Forms.TextBox
    Friend WithEvents DeleteDuplicateDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PicRefreshImprovement As System.Windows.Forms.PictureBox
    Friend WithEvents checkRoudoff As System.Windows.Forms.CheckBox
    Friend WithEvents GetTheAssetNumberWhereDTAAGivenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotalmsg As System.Windows.Forms.Label
    Friend WithEvents lblfilterShare As Label
    Friend WithEvents Cbofiltershares As ComboBox
    Friend WithEvents PicSaveCG As PictureBox

    ''' <summary>
    ''' Class-level Dim makes these Private instance fields, so their values persist between event
    ''' handlers for as long as this form instance lives.
    ''' </summary>
    Dim i As Integer
    Dim intAssetNo As Integer
    Dim intExemptionSrNo As Integer
    Dim intSaleIndex As Integer
    Dim intPurchaseIndex As Integer
    Dim strAssetType As String
    Dim blnCGInfoChanged As String
    ''' <summary>
    ''' Boolean fields start as False and Integer fields as 0 until some method assigns them.
    ''' </summary>
    Dim blnLongTerm As Boolean
    Dim blnNext As Boolean
    Dim blnBack As Boolean
    Dim blnCntrl As Boolean
End Class
