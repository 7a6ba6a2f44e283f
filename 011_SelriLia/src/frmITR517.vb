' Declares the Friend WithEvents control fields of a Windows Forms form class: a panel, the txtAY
' text box, picture boxes named for actions such as save, preview, generating and importing XML,
' validating, uploading and printing, and a TabControl with tab pages and total fields like
' txtTotalHPIncome, txtTotalCG and txtTotalDeductClaim. WithEvents lets methods in the class bind
' to these controls' events through Handles clauses. Friend makes the fields reachable from
' anywhere in the assembly. Declaring a field creates no control, so each field holds Nothing
' until an instance is assigned, and reading a member through it before then throws
' NullReferenceException.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Designer Code"

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picValidateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage24 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage25 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage26 As System.Windows.Forms.TabPage
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents TabPage27 As System.Windows.Forms.TabPage
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents txTownedPropertyValue As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents cmdDetailsOfCoOwner As System.Windows.Forms.Button
    Friend WithEvents txtTotalInterestPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAnnualLetableValue As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal30Perct As System.Windows.Forms.TextBox
    Friend WithEvents txtRentUnrealised As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxesPaidToLA As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHousePropIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBPlusC As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHPIncome As System.Windows.Forms.TextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents txtNetTotalFromBP As System.Windows.Forms.TextBox
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents TabPage20 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalCGSTCG As System.Windows.Forms.TextBox
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCG As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtDeductPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDeductClaim As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtOtherSourceIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceOtherSources As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceRaceHorseIncome As System.Windows.Forms.TextBox

#End Region
End Class
