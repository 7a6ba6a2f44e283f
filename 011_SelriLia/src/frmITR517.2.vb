' Holds references to the labels, text boxes and tab pages of a Windows Forms window derived from
' Form, declared as Friend WithEvents fields. Because they are WithEvents, any method of the class
' can attach to their events with a Handles clause, and reassigning a field moves those handlers
' to the new control. Each field is Nothing until a control is created and assigned to it, so it
' must be set before its events fire or its properties are read.
Partial Public Class frmITR517

    Inherits System.Windows.Forms.Form

#Region " REGION : Windows Form Designer generated code "

    ''' <summary>
    ''' Friend scope lets any code in the same assembly read or change these controls directly, not
    ''' only this form; renaming a field breaks every Handles clause and outside reference that uses
    ''' it.
    ''' </summary>
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtDeductionSec57RaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtIncChrgAtSpecialRate As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptRaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncomeOthSource As System.Windows.Forms.TextBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents txtOthIncomeUndXIIA As System.Windows.Forms.TextBox
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents txtWinningFromLotteries As System.Windows.Forms.TextBox
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox holds its content as a string in Text, so any number entered or shown in these
    ''' fields has to be converted by the code that reads or writes it.
    ''' </summary>
    Friend WithEvents txtDividendsIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label235 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents txtInterestIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherGrossIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeFrmOthSrc As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourcesIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As System.Windows.Forms.TextBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabPage fields hold pages of a tab control; the controls placed on a page are shown only
    ''' while that page is selected.
    ''' </summary>
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TabPage23 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The six txtUD fields are declared in descending rather than numeric order; declaration order
    ''' has no effect on position or tab order, which come from each control's own properties.
    ''' </summary>
    Friend WithEvents txtUD5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUD6 As System.Windows.Forms.TextBox
    Friend WithEvents txtUD4 As System.Windows.Forms.TextBox
    Friend WithEvents txtUD3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUD2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUD1 As System.Windows.Forms.TextBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents txtTotal10AA As System.Windows.Forms.TextBox
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents txtTotal10A As System.Windows.Forms.TextBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label265 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other fields, this page reference stays Nothing until a TabPage is assigned to it,
    ''' and any code that adds controls to it or selects it needs that assignment first.
    ''' </summary>
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalElgDonation As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtElgAmtTotal80GD As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GA As System.Windows.Forms.TextBox
    Friend WithEvents txtElgAmtTotal80GC As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDonations As System.Windows.Forms.TextBox

#End Region

End Class
