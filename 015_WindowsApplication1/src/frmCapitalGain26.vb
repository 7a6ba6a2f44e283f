' Declares part of a Windows Forms form: the controls it exposes as WithEvents fields, and a set
' of private counters, indexes, text values and flags that its members can share between event
' handlers. The imports let JSON, Selenium browser-automation, FarPoint Spread and MySQL client
' types be used without qualification.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Formatting
Imports OpenQA.Selenium
Imports OpenQA.Selenium.By
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support.UI
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a different control to
    ''' one of these fields moves its attached handlers to that control. Friend makes them reachable
    ''' from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnImpAISJson As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnCGLinks As System.Windows.Forms.Button
    Friend WithEvents grbCGLink As System.Windows.Forms.GroupBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents lblNewCG As System.Windows.Forms.Label
    Friend WithEvents DeleteAllCapitalGainDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents PicCGNew As System.Windows.Forms.PictureBox
    Friend WithEvents chkLTCG112AOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lnkTaxProCGCalc As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTotalImprovementCost As System.Windows.Forms.TextBox
    Friend WithEvents DeleteDuplicateDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicRefreshImprovement As System.Windows.Forms.PictureBox
    Friend WithEvents checkRoudoff As CheckBox
    Friend WithEvents GetTheAssetNumberWhereDTAAGivenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblTotalmsg As Label
    Friend WithEvents lblfilterShare As Label
    Friend WithEvents Cbofiltershares As ComboBox
    Friend WithEvents PicSaveCG As PictureBox
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Label17 As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private. Until they are assigned, the integers hold 0,
    ''' the Booleans False and the strings Nothing, so any code that reads them first sees those
    ''' defaults.
    ''' </summary>
    Dim i As Integer
    Dim intAssetNo As Integer
    Dim intExemptionSrNo As Integer
    Dim intSaleIndex As Integer
    Dim intPurchaseIndex As Integer
    Dim strAssetType As String
    Dim blnCGInfoChanged As String
    Dim blnLongTerm As Boolean
    Dim blnNext As Boolean
    Dim blnBack As Boolean
    Dim blnCntrl As Boolean
End Class
