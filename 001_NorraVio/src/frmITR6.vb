' Declares the fields for the controls of a Windows Forms form. These are labels, text boxes,
' picture boxes, two buttons and FarPoint Spread grids, and each grid is declared next to a
' SheetView field. Every field is Friend WithEvents. Code in the same assembly can reach the
' controls, and methods of the class can handle their events through Handles clauses. Assigning a
' new object to a field moves those handlers to it. No control is created here, so each field
' stays Nothing until assigned, and using one earlier throws NullReferenceException.
Partial Class frmITR6
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents Label180 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread field is followed by a SheetView field with a matching name, but that pairing
    ''' is by name only, so renaming or removing one of a pair should be done to its partner too.
    ''' </summary>
    Friend WithEvents sprBBSDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBBSDetail_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSetoffBfLosses As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetoffBfLosses_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCurrYearSetoff As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtAY As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' These eight PictureBox fields are named after actions. Since they are WithEvents, a Handles
    ''' clause on one follows whatever object the field currently holds.
    ''' </summary>
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicFillFrmComputation As System.Windows.Forms.PictureBox
    Friend WithEvents PicValidateData As System.Windows.Forms.PictureBox
    Friend WithEvents PicUploadReturn As System.Windows.Forms.PictureBox
    Friend WithEvents PicImportXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicGenerateXML As System.Windows.Forms.PictureBox
    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox
    Friend WithEvents PicSave As System.Windows.Forms.PictureBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents txtTotalDeduction As System.Windows.Forms.TextBox
    Friend WithEvents sprDeduction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDeduction_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents txtSchdSITotal As System.Windows.Forms.TextBox
    Friend WithEvents sprIncChargebleIT3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncChargebleIT3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSITAXTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label252 As System.Windows.Forms.Label
    ''' <summary>
    ''' The digits do not line up here, since FpSpread1 goes with SheetView2 and FpSpread2 with
    ''' SheetView3. Match each grid with the sheet declared just after it, not by number.
    ''' </summary>
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label274 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox1 through TextBox9 carry generic names, so their role can only be told from the code
    ''' that reads or fills them.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label288 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents Label293 As System.Windows.Forms.Label
    Friend WithEvents Label294 As System.Windows.Forms.Label
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents Label296 As System.Windows.Forms.Label
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents Label301 As System.Windows.Forms.Label
#End Region 
End Class
