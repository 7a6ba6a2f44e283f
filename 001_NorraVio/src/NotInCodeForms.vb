' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR80C
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR2_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Every field in this class is Friend, so any code in this assembly can read or assign it
    ''' through a frmITR2_20 instance, while other assemblies cannot. WithEvents turns the field
    ''' into a property. That property hooks any method of this class with a matching Handles clause
    ''' to the control the field holds, and moves the hook when a new control is assigned. No method
    ''' of this class has such a clause, so events these controls raise run none of its code.
    ''' </summary>
    Friend WithEvents cboCapacity As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' As New puts the creation of each control in the form's constructor. On any new frmITR2_20
    ''' the field already holds a live control, so reading Text, Items or SelectedIndex does not
    ''' meet Nothing. Only an explicit assignment of Nothing to the field would change that.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The combo boxes start with an empty Items collection, so SelectedIndex reads -1 and
    ''' SelectedItem reads Nothing. Setting SelectedIndex to 0 or more before items are added raises
    ''' ArgumentOutOfRangeException. DropDownStyle is left at the DropDown default, so code may
    ''' assign Text directly and the value is kept even when it matches no item.
    ''' </summary>
    Friend WithEvents cboParentsSeniorCitizenFlag As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Form.Dispose disposes the controls in the form's Controls collection. None of these fields
    ''' is placed there, so disposing the form does not dispose them, and they are left for garbage
    ''' collection once the form instance is dropped.
    ''' </summary>
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' cboSeniorCitizenFlag and cboParentsSeniorCitizenFlag are independent controls. Setting one
    ''' does not change the other, and nothing in this class ties either of them to the
    ''' SeniorCitizen text boxes further down.
    ''' </summary>
    Friend WithEvents cboSeniorCitizenFlag As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' No Mask is assigned to mskDOB, so it accepts any characters like a plain TextBox and
    ''' enforces no date layout. The format of its text is set entirely by the code that writes it,
    ''' and a reader that parses it as a date has to check the result itself.
    ''' </summary>
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Each SheetView is a FarPoint Spread sheet object created on its own rather than taken from
    ''' an FpSpread control, so no grid ever draws it. Its cells still keep the values code writes
    ''' and return them on read. The _Sheet1 ending belongs to the field name and has to be written
    ''' as it stands.
    ''' </summary>
    Friend WithEvents sprAdvanceTax_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHouseProperty_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2CoOwnerProp_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherAllowanceDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherExemptDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so sprsal171_Sheet1 here and sprSal172_Sheet1 below
    ''' can be referenced with any capitalisation. Only the spelling must match, and the same holds
    ''' for mixed names such as txtOSbnksaving beside txtOSTaxRefund.
    ''' </summary>
    Friend WithEvents sprsal171_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSal172_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSal173_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalary_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS16_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS16A_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QB_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTenantDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The txt80...Allowable and txt80...Amt boxes form eighteen pairs that share a stem, for
    ''' example txt80CAllowable with txt80CAmt, and txt80CCD1EmployeeAllowable with
    ''' txt80CCD1EmployeeAmt. Of all the classes here, only frmITR2_20 declares these pairs, so code
    ''' written against them compiles only with a frmITR2_20 reference.
    ''' </summary>
    Friend WithEvents txt80CAllowable As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' None of these controls is added to the form's Controls collection. A lookup by name through
    ''' Controls, Controls.Find or a walk of child controls therefore finds none of them. Code has
    ''' to reach each box through its field: building the string txt80CAmt from a stem will not
    ''' locate the box that way.
    ''' </summary>
    Friend WithEvents txt80CAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCCAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCCAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD1BAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD1BAmt As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Nothing in this class relates an Amt box to its Allowable partner. Writing txt80DAmt leaves
    ''' txt80DAllowable unchanged, so any cap or copy between the two depends on the code that fills
    ''' them.
    ''' </summary>
    Friend WithEvents txt80CCD1EmployeeAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD1EmployeeAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD2EmployerAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80CCD2EmployerAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DDAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DDAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DDBAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DDBAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80EAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80EAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80EEAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80EEAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGCAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80GGCAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80QQBAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80QQBAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80RRBAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80RRBAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80TTAAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80TTAAmt As New System.Windows.Forms.TextBox
    Friend WithEvents txt80UAllowable As New System.Windows.Forms.TextBox
    Friend WithEvents txt80UAmt As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' With no MaxLength assignment, each TextBox keeps the WinForms default of 32767 characters,
    ''' and that limit applies only to typing. Text assigned from code is stored in full, so a value
    ''' read back can be longer than a user could have typed.
    ''' </summary>
    Friend WithEvents txtAadharNo As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtAddress1 to txtAddress4 are four separate boxes with no link between them. This class
    ''' neither joins them into one address nor requires an earlier line to be filled before a later
    ''' one, so any of the four may hold text while another holds none.
    ''' </summary>
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' This class has two e-mail boxes, txtEmail1 and txtEmail2, while frmITR4_20, frmITR4_19 and
    ''' frmITR4 each declare a single txtEmail. A routine moved between those classes has to switch
    ''' names. Early-bound code fails to compile on the wrong name; late-bound code fails only when
    ''' the line runs.
    ''' </summary>
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtFirstName, txtMiddleName, txtLastName and txtFullName are unrelated boxes. Nothing in
    ''' this class rebuilds the full name from the parts or splits it, so after one is changed the
    ''' others still show what they held before.
    ''' </summary>
    Friend WithEvents txtFirstName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The health boxes come in plain and SrCtzn forms, but their stems do not always match.
    ''' txtHealthInsPremSlfFam pairs with txtHlthInsPremSlfFamSrCtzn, while txtHlthInsPremParents
    ''' pairs with txtHlthInsPremParentsSrCtzn. Appending SrCtzn to the first name therefore gives a
    ''' name that is not declared.
    ''' </summary>
    Friend WithEvents txtHealthInsPremSlfFam As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtHousePropIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtMedicalExpParentsSrCtzn and txtMedicalExpSlfFamSrCtzn exist only in the SrCtzn form.
    ''' Unlike the premium and check-up boxes around them, neither has a partner without that ending
    ''' in this class.
    ''' </summary>
    Friend WithEvents txtMedicalExpParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalExpSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The four txtOS boxes each hold a separate figure as text. This class keeps no total of them,
    ''' and txtIncomeFrmOthSrc above is not updated when any of them changes.
    ''' </summary>
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtPAN and txtVerificationPAN are separate controls. Nothing here copies one into the other
    ''' or compares them, so they can hold different text until some other code sets both.
    ''' </summary>
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtParents with txtParentsSeniorCitizen, and txtSelfAndFamily with
    ''' txtSelfAndFamilySeniorCitizen below, use the SeniorCitizen suffix, unlike the SrCtzn boxes.
    ''' A name built with one suffix does not find a box that uses the other.
    ''' </summary>
    Friend WithEvents txtParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtParentsSeniorCitizen As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFam As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtSal16ii and txtSal16iii differ only by a trailing i. A reference that drops or adds that
    ''' letter lands on the other box instead of failing to compile.
    ''' </summary>
    Friend WithEvents txtSal16ii As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iii As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtSalIncome and txtTotalGrossSalary are independent of each other. The class computes
    ''' neither from sprSalary_Sheet1 or the allowance sheets, so each keeps exactly the text last
    ''' written to it.
    ''' </summary>
    Friend WithEvents txtSalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamily As New System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtTotalCGSTCG and txtTotalLTCG hold their totals as plain text with no numeric type, so
    ''' reading them as numbers means converting Text. No default figure is set here, so a box no
    ''' code has written to holds no digits at all.
    ''' </summary>
    Friend WithEvents txtTotalCGSTCG As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalGrossSalary As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalLTCG As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherAllowance As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtZipCode and txtPIN are both declared and are not linked. This class does not clear or
    ''' fill either one based on any other field, so which of them carries a value is up to whatever
    ''' code fills the form.
    ''' </summary>
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR3_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR3_20 repeats many field names of frmITR2_20, but the two classes share no base type
    ''' other than Form and no interface. A parameter typed As frmITR2_20 therefore cannot take a
    ''' frmITR3_20. Code that serves both needs a separate typed path for each, or late binding
    ''' under Option Strict Off.
    ''' </summary>
    Friend WithEvents cboCapacity As New System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboParentsSeniorCitizenFlag As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboSeniorCitizenFlag As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents sprAdvanceTax_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Besides the sheets frmITR2_20 has, this class adds seven: sprBalanceSheet_Sheet1,
    ''' sprBusinessActivity_Sheet1, sprDeduction_Sheet1, sprManuAc_Sheet1, sprPLAccount_Sheet1,
    ''' sprSchBP_Sheet1 and sprTrading_Sheet1. Each is a separate object created with the form, so
    ''' data written to one sheet does not appear in another.
    ''' </summary>
    Friend WithEvents sprBalanceSheet_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBusinessActivity_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDeduction_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHouseProperty_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprITR2CoOwnerProp_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprManuAc_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherAllowanceDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherExemptDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPLAccount_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprsal171_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSal172_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSal173_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalary_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBP_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS16_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS16A_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QB_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTenantDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTrading_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Unlike frmITR2_20, this class declares none of the txt80 Amt and Allowable pairs and no
    ''' txtTotalGrossSalary. Any routine that reads those names therefore compiles only against
    ''' frmITR2_20.
    ''' </summary>
    Friend WithEvents txtAadharNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtHealthInsPremSlfFam As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtHlthInsPremSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtHousePropIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalExpParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalExpSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtParentsSeniorCitizen As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParents As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpParentsSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFam As New System.Windows.Forms.TextBox
    Friend WithEvents txtPrevHlthChckUpSlfFamSrCtzn As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16ii As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iii As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtSalaryIncome and txtSalIncome are two distinct boxes declared next to each other, and
    ''' writing one leaves the other untouched. Of all the classes here, only frmITR3_20 declares
    ''' txtSalaryIncome, so a reference to it cannot be reused on another form.
    ''' </summary>
    Friend WithEvents txtSalaryIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamily As New System.Windows.Forms.TextBox
    Friend WithEvents txtSelfAndFamilySeniorCitizen As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCGSTCG As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalLTCG As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherAllowance As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR4_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR4_20 is laid out differently from frmITR2_20 and frmITR3_20. It has a single txtEmail
    ''' and no cboCountry, cboResStatus or txtZipCode, and it adds cboEmployerCategory and
    ''' cboHPType, so shared code cannot assume one class's field set on another.
    ''' </summary>
    Friend WithEvents cboCapacity As New System.Windows.Forms.ComboBox
    Friend WithEvents cboEmployerCategory As New System.Windows.Forms.ComboBox
    Friend WithEvents cboHPType As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' mskFormDate, like mskDOB, is a MaskedTextBox with no Mask, so neither enforces a date shape
    ''' and both accept whatever text code assigns.
    ''' </summary>
    Friend WithEvents mskFormDate As New System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' spr44AE_Sheet1, sprDeduction_Sheet1 and the other sheets of this class are created with the
    ''' form and hold no cell values. A new frmITR4_20 therefore has no row data until code writes
    ''' to them.
    ''' </summary>
    Friend WithEvents spr44AE_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDeduction_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprNatureOfBusiness_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalAllowance_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTaxPayment_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QC_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnOthThanSal_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnSalary_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' txt44ADA, txtGTO44ADA and txtTotal44AD are three different boxes whose names share most of
    ''' their characters. The last one ends in 44AD without the final A, so a reference written by
    ''' analogy with the other two can land on a different box or fail to compile.
    ''' </summary>
    Friend WithEvents txt44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The txtFin boxes each hold one figure as text. This class totals none of them and checks
    ''' nothing between them, so a total kept elsewhere does not follow automatically when one of
    ''' them changes.
    ''' </summary>
    Friend WithEvents txtFinAdvance As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinBankBalance As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinCash As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinDebtors As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinFixed As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinInventory As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinLia As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinLoans As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinOtherAsset As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinPartner As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinSecured As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinSundryCre As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinUnsecured As New System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO6Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO8Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOaccount As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOother As New System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Among the HP boxes, txtHpInterest uses a lowercase p while txtHP30, txtHPAnnu, txtHPMuncipal
    ''' and txtHPRent use HP. Case does not matter to the compiler, but the spelling txtHPMuncipal
    ''' must be kept as it stands.
    ''' </summary>
    Friend WithEvents txtHP30 As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As New System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPMuncipal As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPRent As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The interest boxes are txtInterest234A, 234B, 234C and 234F, with no D or E. A loop that
    ''' forms names letter by letter from A through F, for example through reflection, would reach
    ''' two names that no field carries.
    ''' </summary>
    Friend WithEvents txtInterest234A As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234B As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234C As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234F As New System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtOtherIncom is spelled without a final e. Every reference must use that exact spelling,
    ''' including late-bound code that is resolved only at run time.
    ''' </summary>
    Friend WithEvents txtOtherIncom As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIncFrmHVehicles As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtSal16iaDed, txtSal16iiDed and txtSal16iiiDed are three separate boxes. frmITR4 declares a
    ''' single txtSalDed instead, so code written for one class does not carry over to the other
    ''' without renaming.
    ''' </summary>
    Friend WithEvents txtSal16iaDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiiDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalAllow As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalLieu As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotal44AD As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR5_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR5_20 has no first, middle or last name boxes; its name fields are txtOrgName and
    ''' txtFullName, and it adds cboSubStatus next to cboStatus. frmITR6_20 below matches it field
    ''' for field, except that it has txtAssesseeName in place of txtOrgName and no cboSubStatus.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboSubStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' These seven sheets carry the same names as sheets in frmITR3_20 and frmITR6_20, yet each
    ''' form instance owns its own objects. Filling a sheet on one form leaves the same-named sheet
    ''' on every other form instance untouched.
    ''' </summary>
    Friend WithEvents sprBalanceSheet_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprManuAc_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherExemptDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPLAccount_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTrading_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtDividendExmptIncome and txtInterestExmptIncome appear here and in frmITR6_20, but not in
    ''' frmITR7_20 or frmITR7_19, which keep only txtDividendsIncome. Code that reads the exempt
    ''' boxes compiles only for the classes that declare them.
    ''' </summary>
    Friend WithEvents txtDividendExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOrgName As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR6_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' No field is shared through a common type, so a frmITR6_20 and a frmITR5_20 must be handled
    ''' through separate typed references, even for the many fields whose names agree.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents sprBalanceSheet_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprManuAc_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherExemptDetails_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPLAccount_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTrading_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtAssesseeName sits in this class where frmITR5_20 has txtOrgName. This class also keeps
    ''' txtFullName, and nothing here keeps those two name boxes in step.
    ''' </summary>
    Friend WithEvents txtAssesseeName As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterestExmptIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR7_20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR7_20 and frmITR7_19 declare the same fields with the same names and types. As separate
    ''' classes, though, neither can stand in for the other in a typed parameter or variable.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' This class has only two sheets, sprOSOther_Sheet1 and sprSchBA_Sheet1, and no
    ''' sprBalanceSheet_Sheet1, sprTrading_Sheet1 or sprPLAccount_Sheet1. Code that fills those
    ''' sheets on other forms has nothing to reach here.
    ''' </summary>
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' This form and frmITR7_19 name this box txtVerfPAN, whereas every other class here that has
    ''' such a box uses txtVerificationPAN. A routine moved from another form must change this name,
    ''' or it will not compile.
    ''' </summary>
    Friend WithEvents txtVerfPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR2U_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR3U_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR4_ITRU_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR5U_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR6U_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR7U_20
    Inherits System.Windows.Forms.Form
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR4_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR4_19 adds the combo boxes cbo80DHealth, cbo80DMedical and cbo80DPreventive, alongside
    ''' text boxes of the same stems and txtTotal80DDeduction. Nothing in this class fills the
    ''' combos or adds the three text boxes into the total, so each control keeps only what code
    ''' writes to it.
    ''' </summary>
    Friend WithEvents cbo80DHealth As New System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DMedical As New System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DPreventive As New System.Windows.Forms.ComboBox
    Friend WithEvents cboCapacity As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' cboEmployerCategory is declared here and in frmITR4_20 but not in frmITR4, so code that
    ''' reads it compiles only for the two year-suffixed classes.
    ''' </summary>
    Friend WithEvents cboEmployerCategory As New System.Windows.Forms.ComboBox
    Friend WithEvents cboHPType As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskFormDate As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents spr44AE_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDeduction_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprNatureOfBusiness_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSalAllowance_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTaxPayment_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' sprTCS_Sheet1 is the one sheet this class has beyond those of frmITR4_20; its other sheet
    ''' fields carry the same names as there.
    ''' </summary>
    Friend WithEvents sprTCS_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QC_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnOthThanSal_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnSalary_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txt44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DHealth As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DMedical As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DPreventive As New System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinAdvance As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinBankBalance As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinCash As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinDebtors As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinFixed As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinInventory As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinLia As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinLoans As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinOtherAsset As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinPartner As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinSecured As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinSundryCre As New System.Windows.Forms.TextBox
    Friend WithEvents txtFinUnsecured As New System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO6Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO8Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOaccount As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOother As New System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtHP30 As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As New System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPMuncipal As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPRent As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234A As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234B As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234C As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234F As New System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncom As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIncFrmHVehicles As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iaDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal16iiiDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalAllow As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalLieu As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotal44AD As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80DDeduction As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR7_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR7_19 matches frmITR7_20 field for field, but no shared declaration ties the two lists
    ''' together. A change to one class's fields leaves the other as it was.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents sprOSOther_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As New System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like frmITR7_20, this class uses txtVerfPAN rather than txtVerificationPAN.
    ''' </summary>
    Friend WithEvents txtVerfPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR5
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR5 has a much smaller field set than frmITR5_20: its only sheet is sprSchBA_Sheet1 and
    ''' it has no income boxes. Its cboSubStatus and txtOrgName share names with fields of
    ''' frmITR5_20.
    ''' </summary>
    Friend WithEvents cboCountry As New System.Windows.Forms.ComboBox
    Friend WithEvents cboResStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents cboSubStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOrgName As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode As New System.Windows.Forms.TextBox
End Class

' This form is not in this code: frmMain opens it for its year and return type, and the save classes read the
' fields below. Only the smallest form class that lets the program compile stands here; it shows an empty window.
Public Class frmITR4
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' frmITR4 differs from frmITR4_19. It lacks cboEmployerCategory, sprSalAllowance_Sheet1 and
    ''' the three txtSal16 deduction boxes. It adds sprExemptIncome_Sheet1, txtExemptOth, txtSalDed,
    ''' txtBankName, txtbankAccountNumber and txtIFSCCODE.
    ''' </summary>
    Friend WithEvents cbo80DHealth As New System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DMedical As New System.Windows.Forms.ComboBox
    Friend WithEvents cbo80DPreventive As New System.Windows.Forms.ComboBox
    Friend WithEvents cboCapacity As New System.Windows.Forms.ComboBox
    Friend WithEvents cboHPType As New System.Windows.Forms.ComboBox
    Friend WithEvents cboState As New System.Windows.Forms.ComboBox
    Friend WithEvents cboStatus As New System.Windows.Forms.ComboBox
    Friend WithEvents mskDOB As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskFormDate As New System.Windows.Forms.MaskedTextBox
    Friend WithEvents spr44AE_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprDeduction_Sheet1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' sprExemptIncome_Sheet1 and txtExemptOth below are separate objects. This class does not sum
    ''' the sheet's rows into the box, so each holds only what code writes to it.
    ''' </summary>
    Friend WithEvents sprExemptIncome_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprNatureOfBusiness_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchBA_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTaxPayment_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTCS_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDS26QC_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnOthThanSal_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTDSOnSalary_Sheet1 As New FarPoint.Win.Spread.SheetView
    Friend WithEvents txt44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DHealth As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DMedical As New System.Windows.Forms.TextBox
    Friend WithEvents txt80DPreventive As New System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As New System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtbankAccountNumber, txtBankName and txtIFSCCODE mix their casing. The compiler accepts any
    ''' capitalisation, so code can refer to them in one consistent style without renaming the
    ''' fields.
    ''' </summary>
    Friend WithEvents txtbankAccountNumber As New System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As New System.Windows.Forms.TextBox
    Friend WithEvents txtCity As New System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As New System.Windows.Forms.TextBox
    Friend WithEvents txtExemptOth As New System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As New System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO44ADA As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO6Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTO8Per As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOaccount As New System.Windows.Forms.TextBox
    Friend WithEvents txtGTOother As New System.Windows.Forms.TextBox
    Friend WithEvents txtHouseIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtHP30 As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPAnnu As New System.Windows.Forms.TextBox
    Friend WithEvents txtHpInterest As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPMuncipal As New System.Windows.Forms.TextBox
    Friend WithEvents txtHPRent As New System.Windows.Forms.TextBox
    Friend WithEvents txtIFSCCODE As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234A As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234B As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234C As New System.Windows.Forms.TextBox
    Friend WithEvents txtInterest234F As New System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo1 As New System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo2 As New System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncom As New System.Windows.Forms.TextBox
    Friend WithEvents txtPAN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As New System.Windows.Forms.TextBox
    Friend WithEvents txtPIncFrmHVehicles As New System.Windows.Forms.TextBox
    Friend WithEvents txtSal As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalAllow As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalDed As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalIncome As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalLieu As New System.Windows.Forms.TextBox
    Friend WithEvents txtSalPer As New System.Windows.Forms.TextBox
    Friend WithEvents txtSTDCode As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotal44AD As New System.Windows.Forms.TextBox
    Friend WithEvents txtTotal80DDeduction As New System.Windows.Forms.TextBox
    Friend WithEvents txtVerificationPAN As New System.Windows.Forms.TextBox
End Class
