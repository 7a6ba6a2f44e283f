' Form 3CB/3CD is not in this code: frm3CB3CD is the smallest class that holds what its callers use
' (frmMainForm shows it and reads the membership numbers, frmAuditorDetails fills the verifier lists and
' takes the button images, frmWebbrowser reads the names, frmImportOptions imports the clause tables into
' the sheets). It shows an empty window.
Public Class frm3CB3CD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are Friend rather than Private so other forms in the assembly can reach them. Each
    ''' field is created with New when the form is built and none is added to Controls, so a caller
    ''' always gets a hidden object whose Text starts empty, and Val of that Text gives 0.
    ''' </summary>
    Friend txt3CAMembershipNo As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The three name boxes start empty, so a caller that joins them gets only the separators it
    ''' adds.
    ''' </summary>
    Friend txt3CDFName As New System.Windows.Forms.TextBox
    Friend txt3CDLName As New System.Windows.Forms.TextBox
    Friend txt3CDMName As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The txtCY boxes and the txtPY boxes match name for name, txtCYGrossProfit with
    ''' txtPYGrossProfit and so on through all thirteen of each. Code that reads one figure from
    ''' both sets therefore finds both members.
    ''' </summary>
    Friend txtCYFinishGood As New System.Windows.Forms.TextBox
    Friend txtCYFinishPercent As New System.Windows.Forms.TextBox
    Friend txtCYGPPercent As New System.Windows.Forms.TextBox
    Friend txtCYGPTurnoved As New System.Windows.Forms.TextBox
    Friend txtCYGrossProfit As New System.Windows.Forms.TextBox
    Friend txtCYMaterialConsumed As New System.Windows.Forms.TextBox
    Friend txtCYNetProfit As New System.Windows.Forms.TextBox
    Friend txtCYNetProfitPercent As New System.Windows.Forms.TextBox
    Friend txtCYNetTurnover As New System.Windows.Forms.TextBox
    Friend txtCYStockInTrade As New System.Windows.Forms.TextBox
    Friend txtCYStockPercent As New System.Windows.Forms.TextBox
    Friend txtCYStockTurnover As New System.Windows.Forms.TextBox
    Friend txtCYTurnover As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtMembershipNo and txt3CAMembershipNo are separate boxes. Both start empty, so a membership
    ''' number read from this form is an empty string until a caller sets it.
    ''' </summary>
    Friend txtMembershipNo As New System.Windows.Forms.TextBox
    Friend txtPYFinishGood As New System.Windows.Forms.TextBox
    Friend txtPYFinishPercent As New System.Windows.Forms.TextBox
    Friend txtPYGPPercent As New System.Windows.Forms.TextBox
    Friend txtPYGPTurnoved As New System.Windows.Forms.TextBox
    Friend txtPYGrossProfit As New System.Windows.Forms.TextBox
    Friend txtPYMaterialConsumed As New System.Windows.Forms.TextBox
    Friend txtPYNetProfit As New System.Windows.Forms.TextBox
    Friend txtPYNetProfitPercent As New System.Windows.Forms.TextBox
    Friend txtPYNetTurnover As New System.Windows.Forms.TextBox
    Friend txtPYStockInTrade As New System.Windows.Forms.TextBox
    Friend txtPYStockPercent As New System.Windows.Forms.TextBox
    Friend txtPYStockTurnover As New System.Windows.Forms.TextBox
    Friend txtPYTurnover As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two verifier lists start with no items and SelectedIndex -1. They hold only what a
    ''' caller adds, and nothing here reacts when they change.
    ''' </summary>
    Friend Cbo3CBVerName As New System.Windows.Forms.ComboBox
    Friend cboForm3CAVerName As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' No image is assigned, so BackgroundImage stays Nothing and a form that copies it from these
    ''' buttons gets no image.
    ''' </summary>
    Friend btnGreen As New System.Windows.Forms.Button
    Friend btnViolet As New System.Windows.Forms.Button
    ''' <summary>
    ''' Each sheet is a standalone SheetView attached to no FpSpread, so whatever is imported into
    ''' it stays in memory and is never drawn. It keeps the row and column counts of a new SheetView
    ''' until a caller changes them.
    ''' </summary>
    Friend spr10a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr10b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr11a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr11b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr11c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr12_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr13c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr13d_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr13f_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr14b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr15_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr16a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr16b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr16c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr16d_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr16e_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr17_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr19_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr20a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr20b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21bia_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21bib_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21biia_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21biib_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21biiiA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21biiiB_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21bvi_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21da_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21db_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21g_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr21h_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr23_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr24_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr25_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr26Aa_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr26Ab_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr26ba_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr26bb_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr27a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr27b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr28_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr29Aa_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr29Ba_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr29_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr30A_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr30B_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr30C_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr30_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31ba_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31bb_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31bc_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31bd_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31d_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr31e_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr32a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr33_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr34a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr34b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr34c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr35a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr35ba_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr35bb_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr35c_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr36Aa_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr36Ba_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr41_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr42_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr43_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr44_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Callers reach each sheet by its field name, so renaming any sheet, sprDeprication included,
    ''' breaks the code that fills it.
    ''' </summary>
    Friend spr9a_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend spr9b_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend sprDeprication_Sheet1 As New FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Only Name and Text are set; size, layout and every other window setting keep the Form
    ''' defaults.
    ''' </summary>
    Public Sub New()
        ' Name would otherwise stay empty, because nothing else here sets it.
        Me.Name = "frm3CB3CD"
        Me.Text = "Form 3CB / 3CD"
    End Sub
End Class
