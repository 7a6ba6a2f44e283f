/*
 * Loads a saved ITR-1 return from a JSON file into this form's text boxes, combos and Spread
 * sheets. Newtonsoft deserializes the whole file into the ITR1U_24MainJson model, then one long
 * pass copies personal details, filing status, income, Chapter VI-A deductions, donation and
 * disability schedules, tax computation, taxes paid, refund banks, verification and the
 * updated-return parts onto the controls in that order. Single-letter codes in the file are turned
 * into combo indexes or "Yes"/"No" text, and each detail list becomes grid rows written from the
 * top with a spare row kept below. The return-type combo's change handler is detached for most of
 * the load, while several other change handlers are invoked by hand once their data is in place.
 * At the end, ITR-U identity fields that are still empty are copied from the main personal fields.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the path of a JSON file and fills the form from it; nothing is returned, and the
        /// only message shown is for a file whose ITR block has no ITR1 part. PersonalInfo,
        /// Address, FilingStatus, ITR1_IncomeDeductions, ITR1_TaxComputation, TaxPaid, Refund,
        /// Schedule80D and Verification are read without null checks, so an import file needs all
        /// of them. Blocks such as Schedule80G, the TDS and TCS schedules, PartA_139_8A and
        /// PartB_ATI are tested first and skipped when absent.
        /// </summary>
        private void ImportJSon(string Jsonpath)
        {
           
            // Shared row index for every grid section below. Each section sets it back to 0 before
            // writing, so rows start at the top of their own sheet. A new grid section added here
            // must reset it the same way.
            int i = 0;
            BriteRex.API21.ITR1U_24MainJson clsJson = new BriteRex.API21.ITR1U_24MainJson();
			// ReadAllText reads the whole file into memory and hands it to Newtonsoft. A missing
			// file, or JSON whose values don't fit the model's types, throws out of this method
			// because nothing here catches it.
			clsJson = 
                 JsonConvert.DeserializeObject<BriteRex.API21.ITR1U_24MainJson>(System.IO.File.ReadAllText(Jsonpath));
            // A file with no ITR object leaves the form untouched and shows no message.
            if (clsJson.ITR != null)
            {
                // Detaches the return-type combo's change handler so the field updates below don't
                // trigger it. It is attached again just before the updated-return section, and the
                // ITR1 check below reattaches it before leaving. Any new early return placed
                // before that point must also reattach it, or the combo stops responding to the
                // user.
                this.cboReturnType.SelectedIndexChanged -= this.cboReturnType_SelectedIndexChanged;
                // Information.IsNothing is a null-reference test. A file with an ITR wrapper but
                // no ITR1 object, such as a file for another return form, stops here after the
                // message.
                if (Information.IsNothing(clsJson.ITR.ITR1))
                {
                    TPITRMod1.ShowErrorMessage("Please select ITR-1 Json file.");
                    // Reattaching before the return keeps the combo's handler live after a
                    // rejected file.
                    this.cboReturnType.SelectedIndexChanged += new System.EventHandler(this.cboReturnType_SelectedIndexChanged);
                    return;
                }
                // The first and middle names only overwrite the boxes when the file has them, so a
                // missing middle name keeps whatever was in the box before. From the surname on,
                // values are assigned directly, and a null there leaves the TextBox empty.
                if (!Information.IsNothing(clsJson.ITR.ITR1.PersonalInfo.AssesseeName.FirstName))
                    this.txtFirstName.Text = clsJson.ITR.ITR1.PersonalInfo.AssesseeName.FirstName;
                if (!Information.IsNothing(clsJson.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName))
                    this.txtMiddleName.Text = clsJson.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName;
                this.txtLastName.Text = clsJson.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName;
                this.txtPAN.Text = clsJson.ITR.ITR1.PersonalInfo.PAN;
                this.txtAddress1.Text = clsJson.ITR.ITR1.PersonalInfo.Address.ResidenceNo;
                this.txtAddress2.Text = clsJson.ITR.ITR1.PersonalInfo.Address.ResidenceName;
                this.txtAddress3.Text = clsJson.ITR.ITR1.PersonalInfo.Address.RoadOrStreet;
                this.txtAddress4.Text = clsJson.ITR.ITR1.PersonalInfo.Address.LocalityOrArea;
                this.txtCity.Text = clsJson.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict;
                // The state code from the file becomes combo text through TPITRMod1.DecodeState.
                // The combo shows whatever string comes back, so the code must match one the
                // helper knows.
                this.cboState.Text = TPITRMod1.DecodeState(clsJson.ITR.ITR1.PersonalInfo.Address.StateCode);
                // PIN and mobile number are held as numbers in the model and are written as plain
                // digit strings by the VB conversion.
                this.txtPIN.Text = Conversions.ToString(clsJson.ITR.ITR1.PersonalInfo.Address.PinCode);
                this.txtMobileNo1.Text = Conversions.ToString(clsJson.ITR.ITR1.PersonalInfo.Address.MobileNo);
                this.txtEmail.Text = clsJson.ITR.ITR1.PersonalInfo.Address.EmailAddress;
                // Dates are tested with IsDate before parsing, so an absent or unparseable DOB
                // leaves the mask unchanged. ToDate, ToOADate and FromOADate give back the same
                // calendar date, which is printed day first: a stored 2024-07-31 shows as
                // 31/07/2024. The same parse-and-format step is used for every date below.
                if (Information.IsDate(clsJson.ITR.ITR1.PersonalInfo.DOB))
                    this.mskDOB.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.PersonalInfo.DOB).ToOADate()), "dd/MM/yyyy");
                this.txtAadharNo.Text = clsJson.ITR.ITR1.PersonalInfo.AadhaarCardNo;
                this.txtAadharId.Text = clsJson.ITR.ITR1.PersonalInfo.AadhaarEnrolmentId;
                // The employer category code from the file becomes combo text through
                // clsITRItems.EmployerCategory.
                this.cboEmployerCategory.Text = clsITRItems.EmployerCategory(clsJson.ITR.ITR1.PersonalInfo.EmployerCategory);
                // The section code maps to a fixed position in cboReturnCode that is not in
                // numeric order. Codes 11, 12, 13, 14 and 17 select indexes 0 to 4, code 18
                // selects 5, code 20 selects 6 and code 16 selects 7. For example, a file with 16
                // selects the eighth entry. Any other number keeps the combo's current selection.
                int num = clsJson.ITR.ITR1.FilingStatus.ReturnFileSec;
                if (num == 11)
                    this.cboReturnCode.SelectedIndex = 0;
                else if (num == 12)
                    this.cboReturnCode.SelectedIndex = 1;
                else if (num == 13)
                    this.cboReturnCode.SelectedIndex = 2;
                else if (num == 14)
                    this.cboReturnCode.SelectedIndex = 3;
                else if (num == 17)
                    this.cboReturnCode.SelectedIndex = 4;
                else if (num == 18)
                    this.cboReturnCode.SelectedIndex = 5;
                else if (num == 20)
                    this.cboReturnCode.SelectedIndex = 6;
                else if (num == 16)
                    this.cboReturnCode.SelectedIndex = 7;
                // CompareString with false is an exact, case-sensitive match, and VB treats a null
                // string as empty. A missing or lowercase flag therefore matches neither "Y" nor
                // "N", and the combo keeps its old text.
                if (Operators.CompareString(clsJson.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                    this.cboNewregmOUT.Text = "Yes";
                else if (Operators.CompareString(clsJson.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "N", false) == 0)
                    this.cboNewregmOUT.Text = "No";
                // The opt-out combo's handler is called by hand with null sender and args. This
                // makes its logic run even when setting Text raised no event, so that handler must
                // work with null arguments.
                this.cboNewregmOUT_SelectedIndexChanged((object)null, (EventArgs)null);
                // Unlike the regime flag, anything other than "Y", including a missing value,
                // becomes "No" here.
                if (Operators.CompareString(clsJson.ITR.ITR1.FilingStatus.SeventhProvisio139, "Y", false) == 0)
                    this.cboSevenProvo.Text = "Yes";
                else
                    this.cboSevenProvo.Text = "No";
                // The travel amount is filled only when the flag is "Y". On "N", or on any other
                // value, the amount box keeps what it held before.
                string str = clsJson.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg;
                if (Operators.CompareString(str, "Y", false) == 0)
                {
                    this.cboTravelExpenses.Text = "Yes";
                    this.txtTravelExpenses.Text = Conversions.ToString(clsJson.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii);
                }
                else if (Operators.CompareString(str, "N", false) == 0)
                    this.cboTravelExpenses.Text = "No";
                // Same pattern for the electricity flag and its AmtSeventhProvisio139iii amount.
                str = clsJson.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg;
                if (Operators.CompareString(str, "Y", false) == 0)
                {
                    this.cboElectric.Text = "Yes";
                    this.txtElectric.Text = Conversions.ToString(clsJson.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii);
                }
                else if (Operators.CompareString(str, "N", false) == 0)
                    this.cboElectric.Text = "No";
                // As with the seventh proviso flag, anything other than "Y" becomes "No".
                if (Operators.CompareString(clsJson.ITR.ITR1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
                    this.cboclauseiv7provisio139i.Text = "Yes";
                else
                    this.cboclauseiv7provisio139i.Text = "No";
                // The detail list is optional. When it is null, the grid is left as it was.
                if (!Information.IsNothing(clsJson.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson clauseiv7provisio139iDtls in clsJson.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls)
                    {
                        // Before row i is written, the sheet grows by one row once i reaches its
                        // last row, so a blank row stays below the data. With a 3-row sheet, rows
                        // 0 and 1 are written as they are. At i = 2 the test 2 >= 2 adds a fourth
                        // row before row 2 is filled. The other list grids below reuse this test.
                        if (i >= this.sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                            this.sprclauseiv7provisio139iType_Sheet1.RowCount = this.sprclauseiv7provisio139iType_Sheet1.RowCount + 1;
                        // Column 0 takes the nature code as a raw cell Value, so a combo cell type
                        // can show it. The amount goes into column 1 as text.
                        this.sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = (object)clauseiv7provisio139iDtls.clauseiv7provisio139iNature;
                        this.sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(clauseiv7provisio139iDtls.clauseiv7provisio139iAmount);
                        ++i;
                    }
                }
                // The acknowledgement and notice numbers are copied as strings, and a null clears
                // the box.
                this.txtAcknowNo.Text = clsJson.ITR.ITR1.FilingStatus.ReceiptNo;
                this.txtNoticeNumber.Text = clsJson.ITR.ITR1.FilingStatus.NoticeNo;
                if (Information.IsDate(clsJson.ITR.ITR1.FilingStatus.OrigRetFiledDate) && Information.IsDate(clsJson.ITR.ITR1.FilingStatus.OrigRetFiledDate))
                    this.txtRetDate.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.FilingStatus.OrigRetFiledDate).ToOADate()), "dd/MM/yyyy");
                // The notice date uses the same IsDate-guarded day-first formatting as the DOB.
                if (Information.IsDate(clsJson.ITR.ITR1.FilingStatus.NoticeDateUnderSec))
                    this.mskNoticeDate.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.FilingStatus.NoticeDateUnderSec).ToOADate()), "dd/MM/yyyy");
                // The due date is written into the combo's text rather than picked from its item
                // list, so it shows even if the list has no such entry.
                if (Information.IsDate(clsJson.ITR.ITR1.FilingStatus.ItrFilingDueDate))
                    this.cboITRDueDate.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.FilingStatus.ItrFilingDueDate).ToOADate()), "dd/MM/yyyy");
                // The salary figures are copied one to one as strings. No totals are recomputed
                // here, so each box shows the value stored in the file.
                this.txtSal.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.Salary);
                this.txtSalPer.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue);
                this.txtSalLieu.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary);
                this.txtSalNotified89A.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A);
                // Income notified under 89A is listed per country, with the country code and
                // amount stored as raw cell values.
                if (!Information.IsNothing(clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson incomeNotified89ATypeJson in clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType)
                    {
                        if (i >= this.sprSal89A_Sheet1.RowCount - 1)
                            this.sprSal89A_Sheet1.RowCount = this.sprSal89A_Sheet1.RowCount + 1;
                        this.sprSal89A_Sheet1.Cells[i, 0].Value = (object)incomeNotified89ATypeJson.NOT89ACountrycode;
                        this.sprSal89A_Sheet1.Cells[i, 1].Value = (object)incomeNotified89ATypeJson.NOT89AAmount;
                        ++i;
                    }
                }
                // The allowance block itself is dereferenced without a check, so it must exist.
                // Only its detail list below is optional.
                this.txtSalOthNotified89A.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A);
                this.txtSalAllow.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10);
                i = 0;
                if (!Information.IsNothing(clsJson.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls))
                {
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType allwncExemptUs10DtlsType in clsJson.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (clsJson.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= this.sprSalAllowance_Sheet1.RowCount - 1)
                            this.sprSalAllowance_Sheet1.RowCount = this.sprSalAllowance_Sheet1.RowCount + 1;
                        // Allowance grid columns: 0 is the nature code, 1 is the free-text
                        // description and 2 is the amount.
                        this.sprSalAllowance_Sheet1.Cells[i, 0].Value = (object)allwncExemptUs10DtlsType.SalNatureDesc;
                        this.sprSalAllowance_Sheet1.Cells[i, 1].Value = (object)allwncExemptUs10DtlsType.SalOthNatOfInc;
                        this.sprSalAllowance_Sheet1.Cells[i, 2].Value = (object)allwncExemptUs10DtlsType.SalOthAmount;
                        ++i;
                    }
                }
                // The 89A relief and the salary breakdown after it are copied straight from the
                // file.
                this.txtIncreliefus89A.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A);
                this.txtSalNet.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.NetSalary);
                this.txtSal16iaDed.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia);
                this.txtSal16iiDed.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii);
                this.txtSal16iiiDed.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii);
                this.txtSalIncome.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal);
                // The house-property letter maps to L for index 0, S for index 1 and D for index
                // 2, which is not alphabetical. A null or other letter keeps the current
                // selection.
                if (clsJson.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP != null)
                {
                    if (Operators.CompareString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "S", false) == 0)
                        this.cboHPType.SelectedIndex = 1;
                    else if (Operators.CompareString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "L", false) == 0)
                        this.cboHPType.SelectedIndex = 0;
                    else if (Operators.CompareString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "D", false) == 0)
                        this.cboHPType.SelectedIndex = 2;
                }
                // House-property figures are taken as stored, with no recalculation of annual
                // value or the standard deduction.
                this.txtHPRent.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived);
                this.txtHPMuncipal.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth);
                this.txtHPAnnu.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue);
                this.txtHP30.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction);
                this.txtHpInterest.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable);
                this.txtHPUnrealiseRent.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd);
                this.txtHouseIncome.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP);
                // The total other-source income goes into its box whether or not the detail list
                // below exists.
                this.txtOtherIncome.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc);
                i = 0;
                // Only OthersInc is tested for null. Its OthersIncDtlsOthSrc list is iterated
                // directly, so a present OthersInc must carry that list.
                if (!Information.IsNothing(clsJson.ITR.ITR1.ITR1_IncomeDeductions.OthersInc))
                {
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson othersIncDtlsOthSrc in clsJson.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc)
                    {
                        if (i >= this.sprOS_Sheet1.RowCount - 1)
                            this.sprOS_Sheet1.RowCount = this.sprOS_Sheet1.RowCount + 1;
                        // Column 0 takes the nature code as a raw value, column 1 takes the
                        // description as text and column 2 takes the amount as a value.
                        this.sprOS_Sheet1.Cells[i, 0].Value = (object)othersIncDtlsOthSrc.OthSrcNatureDesc;
                        this.sprOS_Sheet1.Cells[i, 1].Text = othersIncDtlsOthSrc.OthSrcOthNatOfInc;
                        this.sprOS_Sheet1.Cells[i, 2].Value = (object)othersIncDtlsOthSrc.OthSrcOthAmount;
                        // A dividend row's period-wise accrual figures go into row 0 of the
                        // accrual sheet, in columns 1 to 5 following the field order. If the file
                        // holds more than one DIV entry, the last one's figures remain.
                        // DividendInc and its DateRange are read without a check, so a DIV row
                        // must include them.
                        if (Operators.CompareString(othersIncDtlsOthSrc.OthSrcNatureDesc, "DIV", false) == 0)
                        {
                            this.sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(othersIncDtlsOthSrc.DividendInc.DateRange.Upto15Of6);
                            this.sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(othersIncDtlsOthSrc.DividendInc.DateRange.Upto15Of9);
                            this.sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(othersIncDtlsOthSrc.DividendInc.DateRange.Up16Of9To15Of12);
                            this.sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(othersIncDtlsOthSrc.DividendInc.DateRange.Up16Of12To15Of3);
                            this.sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(othersIncDtlsOthSrc.DividendInc.DateRange.Up16Of3To31Of3);
                        }
                        // A NOT89A row has its cell type changed by Set80ComboCellTypeText, and
                        // its accrual figures go into row 1 of the same accrual sheet. NOT89AInc
                        // and its DateRange are read without a check, so such a row must include
                        // them.
                        if (Operators.CompareString(othersIncDtlsOthSrc.OthSrcNatureDesc, "NOT89A", false) == 0)
                        {
                            // The helper takes the sheet by reference. A local copy is passed, and
                            // whatever the helper leaves in it is stored back into the field. The
                            // row index is cast to short, which the helper's signature takes.
                            FarPoint.Win.Spread.SheetView sheet = this.sprOS_Sheet1;
                            TPITRMod1.Set80ComboCellTypeText("89A", (short)i, ref sheet);
                            this.sprOS_Sheet1 = sheet;
                            if (!Information.IsNothing(othersIncDtlsOthSrc.NOT89A))
                            {
                                foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson not89A in othersIncDtlsOthSrc.NOT89A)
                                {
                                    this.sprOS_Sheet1.Cells[i, 1].Text = clsITRItems.Get89ACountry(not89A.NOT89ACountrycode);
                                    this.sprOS_Sheet1.Cells[i, 2].Value = (object)not89A.NOT89AAmount;
                                }
                            }
                            // Row 1 of the accrual sheet is kept for 89A-notified income, while
                            // row 0 holds dividends. Columns 1 to 5 follow the same period order.
                            this.sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(othersIncDtlsOthSrc.NOT89AInc.DateRange.Upto15Of6);
                            this.sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(othersIncDtlsOthSrc.NOT89AInc.DateRange.Upto15Of9);
                            this.sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(othersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of9To15Of12);
                            this.sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(othersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of12To15Of3);
                            this.sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(othersIncDtlsOthSrc.NOT89AInc.DateRange.Up16Of3To31Of3);
                        }
                        ++i;
                    }
                    // These three totals are set only inside the OthersInc branch. A file without
                    // OthersInc leaves the 57(iia) deduction, other-source 89A relief and gross
                    // total income boxes unchanged.
                    this.txtDed57iia.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia);
                    this.txtIncreliefus89AOS.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS);
                    this.txtGrossTotalIncome.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome);
                }
                i = 0;
                // The deduction sheet is reset to exactly 20 rows, which matches the twenty
                // sections tested below. Sections are checked in a fixed order and packed upward
                // with no gaps. Column 0 gets the label, column 1 the UsrDeductUndChapVIA figure
                // and column 2 the DeductUndChapVIA figure. For example, claims only under 80C and
                // 80D put 80C in row 0 and 80D in row 1.
                this.sprDeduction_Sheet1.RowCount = 20;
                // Conversion.Val turns the field into a double. A section whose
                // UsrDeductUndChapVIA amount is zero or negative gets no row, even if its
                // DeductUndChapVIA figure is non-zero.
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0.0)
                {
                    // The label written here is the full text "80CCDEmployeeOrSE" rather than a
                    // short section code, and later rows follow the same convention for the two
                    // 80CCD parts.
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD);
                    // The 80DD row also gets a row-specific cell type through the by-reference
                    // helper, using the same copy-and-store-back steps as the other-source grid.
                    FarPoint.Win.Spread.SheetView sheet = this.sprDeduction_Sheet1;
                    TPITRMod1.Set80ComboCellTypeText("80DD", (short)i, ref sheet);
                    this.sprDeduction_Sheet1 = sheet;
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB);
                    FarPoint.Win.Spread.SheetView sheet = this.sprDeduction_Sheet1;
                    // 80DDB receives the same cell-type change, and column 3 then takes text from
                    // get80DDBUserTypeText for the stored user-type code.
                    TPITRMod1.Set80ComboCellTypeText("80DDB", (short)i, ref sheet);
                    this.sprDeduction_Sheet1 = sheet;
                    this.sprDeduction_Sheet1.Cells[i, 3].Text = TPITRMod1.get80DDBUserTypeText(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA);
                    ++i;
                }
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB);
                    ++i;
                }
                // The row labelled 80CCH is read from the AnyOthSec80CCH fields of both blocks.
                if (Conversion.Val(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0.0)
                {
                    this.sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
                    this.sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH);
                    this.sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH);
                    ++i;
                }

                // The first box gets the total from UsrDeductUndChapVIA and the second the total
                // from DeductUndChapVIA. Both come from the file and are not summed from the rows
                // above.
                this.txtDeduction.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions);
                this.txtTotalDeduction.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions);
                i = 0;
                // Both the exempt-income block and its detail list must be present before any row
                // is written.
                if (!Information.IsNothing(clsJson.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10) && !Information.IsNothing(clsJson.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls))
                {
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson agriOthUs10DtlsJson in clsJson.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls)
                    {
                        if (i >= this.sprExemptIncome_Sheet1.RowCount - 1)
                            this.sprExemptIncome_Sheet1.RowCount = this.sprExemptIncome_Sheet1.RowCount + 1;
                        this.sprExemptIncome_Sheet1.Cells[i, 0].Value = (object)agriOthUs10DtlsJson.NatureDesc;
                        // The description column is written only when present. Otherwise that cell
                        // keeps whatever it held before.
                        if (!Information.IsNothing(agriOthUs10DtlsJson.OthNatOfInc))
                            this.sprExemptIncome_Sheet1.Cells[i, 1].Value = (object)agriOthUs10DtlsJson.OthNatOfInc;
                        this.sprExemptIncome_Sheet1.Cells[i, 2].Value = (object)agriOthUs10DtlsJson.OthAmount;
                        ++i;
                    }
                }
                // The exempt-income sheet's change handler is called once by hand, with null
                // sender and args, after all its rows are written. It runs even when no rows were
                // loaded.
                this.sprExemptIncome_Change((object)null, null);
                // The tax computation figures, including the IntrstPay block, are dereferenced
                // without checks and copied as stored.
                this.txtTaxPayableIncome.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable);
                this.txt87A.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.Rebate87A);
                this.txtTaxPayableAfterRebate.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate);
                this.txtEducationCess.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.EducationCess);
                this.txtTaxPlusSCEduCess.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability);
                this.txtRelief89.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.Section89);
                this.txtBalanceTaxPayable.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability);
                this.txtTotIntrstPayable.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay);
                this.txtInterest234A.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A);
                this.txtInterest234B.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B);
                this.txtInterest234C.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C);
                this.txtInterest234F.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F);
                this.txtTotTxplsIntrst.Text = Conversions.ToString(clsJson.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay);
                // Taxes paid are copied per category, together with the file's own total.
                this.txtAdvTaxPaid.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax);
                this.txtTDSPaid.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPaid.TaxesPaid.TDS);
                this.txtTCSPaid.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPaid.TaxesPaid.TCS);
                this.txtSATaxPaid.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax);
                this.txtTotalTaxPaid.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid);
                clsJson.ITR.ITR1.TaxPaid.BalTaxPayable = Conversions.ToLong(this.txtTaxPayable.Text);
                // The refund due is shown as stored in the file.
                this.txtRefund.Text = Conversions.ToString(clsJson.ITR.ITR1.Refund.RefundDue);
                i = 0;
                // Refund, BankAccountDtls and AddtnlBankDetails are read without a null check, so
                // an import file needs them. The columns are IFSC, bank name, account number, and
                // account type as a raw value.
                foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson bankaccountAddtnlBankDetail in clsJson.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    if (i >= this.sprSchBA_Sheet1.RowCount - 1)
                        this.sprSchBA_Sheet1.RowCount = this.sprSchBA_Sheet1.RowCount + 1;
                    this.sprSchBA_Sheet1.Cells[i, 0].Text = bankaccountAddtnlBankDetail.IFSCCode;
                    this.sprSchBA_Sheet1.Cells[i, 1].Text = bankaccountAddtnlBankDetail.BankName;
                    this.sprSchBA_Sheet1.Cells[i, 2].Text = bankaccountAddtnlBankDetail.BankAccountNo;
                    this.sprSchBA_Sheet1.Cells[i, 3].Value = (object)bankaccountAddtnlBankDetail.AccountType;
                    ++i;
                }
                i = 0;
                // Schedule 80G has four optional categories, each on its own sheet. Don100Percent
                // goes to spr80GA, Don50PercentNoApprReqd to spr80GB, Don100PercentApprReqd to
                // spr80GC and Don50PercentApprReqd to spr80GD. A category's totals load whenever
                // the category exists, even if its donee list is missing.
                if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don100Percent))
                    {
                        if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson doneewithpanJson in clsJson.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan)
                            {
                                if (clsJson.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Count >= this.spr80GA_Sheet1.RowCount - 1)
                                    this.spr80GA_Sheet1.RowCount = this.spr80GA_Sheet1.RowCount + 1;
                                // Donee columns are 0 name, 1 address, 2 city, 3 state text, 4
                                // PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total and 10
                                // eligible. The writes are not in column order, so check the index
                                // when editing. AddressDetail is dereferenced without a check.
                                this.spr80GA_Sheet1.Cells[i, 0].Text = doneewithpanJson.DoneeWithPanName;
                                this.spr80GA_Sheet1.Cells[i, 5].Text = doneewithpanJson.DoneePAN;
                                this.spr80GA_Sheet1.Cells[i, 6].Text = doneewithpanJson.ArnNbr;
                                this.spr80GA_Sheet1.Cells[i, 1].Text = doneewithpanJson.AddressDetail.AddrDetail;
                                this.spr80GA_Sheet1.Cells[i, 2].Text = doneewithpanJson.AddressDetail.CityOrTownOrDistrict;
                                this.spr80GA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(doneewithpanJson.AddressDetail.StateCode);
                                this.spr80GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(doneewithpanJson.AddressDetail.PinCode);
                                this.spr80GA_Sheet1.Cells[i, 7].Text = Conversions.ToString(doneewithpanJson.DonationAmtCash);
                                this.spr80GA_Sheet1.Cells[i, 8].Text = Conversions.ToString(doneewithpanJson.DonationAmtOtherMode);
                                this.spr80GA_Sheet1.Cells[i, 9].Text = Conversions.ToString(doneewithpanJson.DonationAmt);
                                this.spr80GA_Sheet1.Cells[i, 10].Text = Conversions.ToString(doneewithpanJson.EligibleDonationAmt);
                                ++i;
                            }
                        }
                        // These are category A totals as stored in the file, not sums of the grid
                        // rows.
                        this.txtCashDonationA.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash);
                        this.txtOthDonationA.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                        this.txtAmtDonationA.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent);
                        this.txtELgAmtDonationA.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent);
                    }
                    i = 0;
                    // The 50% category with no approval needed fills sheet B with the same column
                    // layout as sheet A.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd))
                    {
                        if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson noApprReqd in clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                            {
                                if (clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= this.spr80GB_Sheet1.RowCount - 1)
                                    this.spr80GB_Sheet1.RowCount = this.spr80GB_Sheet1.RowCount + 1;
                                this.spr80GB_Sheet1.Cells[i, 0].Text = noApprReqd.DoneeWithPanName;
                                this.spr80GB_Sheet1.Cells[i, 5].Text = noApprReqd.DoneePAN;
                                this.spr80GB_Sheet1.Cells[i, 6].Text = noApprReqd.ArnNbr;
                                this.spr80GB_Sheet1.Cells[i, 1].Text = noApprReqd.AddressDetail.AddrDetail;
                                this.spr80GB_Sheet1.Cells[i, 2].Text = noApprReqd.AddressDetail.CityOrTownOrDistrict;
                                this.spr80GB_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(noApprReqd.AddressDetail.StateCode);
                                this.spr80GB_Sheet1.Cells[i, 4].Text = Conversions.ToString(noApprReqd.AddressDetail.PinCode);
                                this.spr80GB_Sheet1.Cells[i, 7].Text = Conversions.ToString(noApprReqd.DonationAmtCash);
                                this.spr80GB_Sheet1.Cells[i, 8].Text = Conversions.ToString(noApprReqd.DonationAmtOtherMode);
                                this.spr80GB_Sheet1.Cells[i, 9].Text = Conversions.ToString(noApprReqd.DonationAmt);
                                this.spr80GB_Sheet1.Cells[i, 10].Text = Conversions.ToString(noApprReqd.EligibleDonationAmt);
                                ++i;
                            }
                        }
                        // These are category B totals, taken from the file.
                        this.txtCashDonationB.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                        this.txtOthDonationB.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                        this.txtAmtDonationB.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                        this.txtELgAmtDonationB.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
                    }
                    i = 0;
                    // The 100% category that needs approval fills sheet C with the same column
                    // layout.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd))
                    {
                        if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson doneewithpanJson in clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                            {
                                if (clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= this.spr80GC_Sheet1.RowCount - 1)
                                    this.spr80GC_Sheet1.RowCount = this.spr80GC_Sheet1.RowCount + 1;
                                this.spr80GC_Sheet1.Cells[i, 0].Text = doneewithpanJson.DoneeWithPanName;
                                this.spr80GC_Sheet1.Cells[i, 5].Text = doneewithpanJson.DoneePAN;
                                this.spr80GC_Sheet1.Cells[i, 6].Text = doneewithpanJson.ArnNbr;
                                this.spr80GC_Sheet1.Cells[i, 1].Text = doneewithpanJson.AddressDetail.AddrDetail;
                                this.spr80GC_Sheet1.Cells[i, 2].Text = doneewithpanJson.AddressDetail.CityOrTownOrDistrict;
                                this.spr80GC_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(doneewithpanJson.AddressDetail.StateCode);
                                this.spr80GC_Sheet1.Cells[i, 4].Text = Conversions.ToString(doneewithpanJson.AddressDetail.PinCode);
                                this.spr80GC_Sheet1.Cells[i, 7].Text = Conversions.ToString(doneewithpanJson.DonationAmtCash);
                                this.spr80GC_Sheet1.Cells[i, 8].Text = Conversions.ToString(doneewithpanJson.DonationAmtOtherMode);
                                this.spr80GC_Sheet1.Cells[i, 9].Text = Conversions.ToString(doneewithpanJson.DonationAmt);
                                this.spr80GC_Sheet1.Cells[i, 10].Text = Conversions.ToString(doneewithpanJson.EligibleDonationAmt);
                                ++i;
                            }
                        }
                        // These are category C totals, taken from the file.
                        this.txtCashDonationC.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                        this.txtOthDonationC.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                        this.txtAmtDonationC.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                        this.txtELgAmtDonationC.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
                    }
                    i = 0;
                    // The 50% category that needs approval fills sheet D with the same column
                    // layout.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd))
                    {
                        if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson doneewithpanJson in clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                            {
                                if (clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= this.spr80GD_Sheet1.RowCount - 1)
                                    this.spr80GD_Sheet1.RowCount = this.spr80GD_Sheet1.RowCount + 1;
                                this.spr80GD_Sheet1.Cells[i, 0].Text = doneewithpanJson.DoneeWithPanName;
                                this.spr80GD_Sheet1.Cells[i, 5].Text = doneewithpanJson.DoneePAN;
                                this.spr80GD_Sheet1.Cells[i, 6].Text = doneewithpanJson.ArnNbr;
                                this.spr80GD_Sheet1.Cells[i, 1].Text = doneewithpanJson.AddressDetail.AddrDetail;
                                this.spr80GD_Sheet1.Cells[i, 2].Text = doneewithpanJson.AddressDetail.CityOrTownOrDistrict;
                                this.spr80GD_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(doneewithpanJson.AddressDetail.StateCode);
                                this.spr80GD_Sheet1.Cells[i, 4].Text = Conversions.ToString(doneewithpanJson.AddressDetail.PinCode);
                                this.spr80GD_Sheet1.Cells[i, 7].Text = Conversions.ToString(doneewithpanJson.DonationAmtCash);
                                this.spr80GD_Sheet1.Cells[i, 8].Text = Conversions.ToString(doneewithpanJson.DonationAmtOtherMode);
                                this.spr80GD_Sheet1.Cells[i, 9].Text = Conversions.ToString(doneewithpanJson.DonationAmt);
                                this.spr80GD_Sheet1.Cells[i, 10].Text = Conversions.ToString(doneewithpanJson.EligibleDonationAmt);
                                ++i;
                            }
                        }
                        // These are category D totals, taken from the file.
                        this.txtCashDonationd.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                        this.txtOthDonationD.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                        this.txtAmtDonationD.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                        this.txtELgAmtDonationD.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
                    }
                    // The 80G grand totals across all four categories are set only when
                    // Schedule80G itself exists.
                    this.txtTotalCashDonat80G.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash);
                    this.txtTotalOthDonat80G.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode);
                    this.txtTotalDonat80G.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.TotalDonationsUs80G);
                    this.txtTotEligibleDonat80G.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G);
                }
                i = 0;
                // The 80GGA donation schedule is optional. Its totals load whenever the schedule
                // exists, even without detail rows.
                if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80GGA))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson sciRsrchRuralDevJson in clsJson.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
                        {
                            if (i >= this.spr80GGA_Sheet1.RowCount - 1)
                                this.spr80GGA_Sheet1.RowCount = this.spr80GGA_Sheet1.RowCount + 1;
                            // Column 0 takes the clause code as a raw value for its cell type.
                            // Name, address, city, state text, PIN and PAN follow in columns 1 to
                            // 6.
                            this.spr80GGA_Sheet1.Cells[i, 0].Value = (object)sciRsrchRuralDevJson.RelevantClauseUndrDedClaimed;
                            this.spr80GGA_Sheet1.Cells[i, 1].Text = sciRsrchRuralDevJson.NameOfDonee;
                            this.spr80GGA_Sheet1.Cells[i, 2].Text = sciRsrchRuralDevJson.AddressDetail.AddrDetail;
                            this.spr80GGA_Sheet1.Cells[i, 3].Text = sciRsrchRuralDevJson.AddressDetail.CityOrTownOrDistrict;
                            this.spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(sciRsrchRuralDevJson.AddressDetail.StateCode);
                            this.spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(sciRsrchRuralDevJson.AddressDetail.PinCode);
                            this.spr80GGA_Sheet1.Cells[i, 6].Text = sciRsrchRuralDevJson.DoneePAN;
                            this.spr80GGA_Sheet1.Cells[i, 7].Text = Conversions.ToString(sciRsrchRuralDevJson.DonationAmtCash);
                            // The cash donation date goes into column 11, after the amount
                            // columns, and is written only when non-null. Unlike most dates here
                            // it is not tested with IsDate, so a value that is present must parse
                            // as a date or ToDate throws.
                            if (!Information.IsNothing(sciRsrchRuralDevJson.DonationAmtCashDate))
                                this.spr80GGA_Sheet1.Cells[i, 11].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(sciRsrchRuralDevJson.DonationAmtCashDate).ToOADate()), "dd/MM/yyyy");
                            this.spr80GGA_Sheet1.Cells[i, 8].Text = Conversions.ToString(sciRsrchRuralDevJson.DonationAmtOtherMode);
                            this.spr80GGA_Sheet1.Cells[i, 9].Text = Conversions.ToString(sciRsrchRuralDevJson.DonationAmt);
                            this.spr80GGA_Sheet1.Cells[i, 10].Text = Conversions.ToString(sciRsrchRuralDevJson.EligibleDonationAmt);
                            ++i;
                        }
                    }
                    this.txt80GGACash.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA);
                    this.txt80GGAOthMode.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA);
                    this.txt80GGADonation.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA);
                    this.txt80GGAEligibleDon.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA);
                }
                // Schedule80D and its Sec80DSelfFamSrCtznHealth block are read without checks. The
                // self/family flag accepts "Y", "N" or "S", and any other value keeps the combo's
                // current text.
                string str1 = clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag;
                if (Operators.CompareString(str1, "Y", false) == 0)
                    this.cboSeniorCitizenFlag.Text = "Yes";
                else if (Operators.CompareString(str1, "N", false) == 0)
                    this.cboSeniorCitizenFlag.Text = "No";
                else if (Operators.CompareString(str1, "S", false) == 0)
                    this.cboSeniorCitizenFlag.Text = "Not claiming for Self/ Family";
                // The self-and-family premium, check-up and medical amounts are copied as stored,
                // for the ordinary case and the senior-citizen case alike.
                this.txtSelfAndFamily.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
                this.txtHealthInsPremSlfFam.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
                this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
                this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
                this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
                this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
                this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
                // The parents flag uses "P" where the self flag uses "S" to mean that no claim is
                // made.
                string str2 = clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag;
                if (Operators.CompareString(str2, "Y", false) == 0)
                    this.cboParentsSeniorCitizenFlag.Text = "Yes";
                else if (Operators.CompareString(str2, "N", false) == 0)
                    this.cboParentsSeniorCitizenFlag.Text = "No";
                else if (Operators.CompareString(str2, "P", false) == 0)
                    this.cboParentsSeniorCitizenFlag.Text = "Not claiming for Parents";
                // The parents' figures mirror the self-and-family set, and the eligible 80D
                // deduction is taken from the file.
                this.txtParents.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
                this.txtHlthInsPremParents.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
                this.txtPrevHlthChckUpParents.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
                this.txtParentsSeniorCitizen.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
                this.txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
                this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
                this.txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
                this.txtEligibleAmountOfDedn.Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
                i = 0;
                // Schedule80DD is a single object, not a list, so it fills row 0 only. With i at
                // 0, the growth test adds a row only when the sheet has at most one row: a 1-row
                // sheet gives 0 >= 0 and becomes 2 rows. The increment after it has no later
                // effect because i is reset.
                if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80DD))
                {
                    if (i >= this.spr80DD_Sheet1.RowCount - 1)
                        this.spr80DD_Sheet1.RowCount = this.spr80DD_Sheet1.RowCount + 1;
                    this.spr80DD_Sheet1.Cells[i, 0].Value = (object)clsJson.ITR.ITR1.Schedule80DD.NatureOfDisability;
                    // The amount is written only when above zero, so a zero amount leaves the cell
                    // as it was.
                    if (Conversion.Val(clsJson.ITR.ITR1.Schedule80DD.DeductionAmount) > 0.0)
                        this.spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80DD.DeductionAmount);
                    // Column 2 takes the dependent type as a raw value. The dependent's PAN and
                    // Aadhaar follow in columns 3 and 4 as text.
                    this.spr80DD_Sheet1.Cells[i, 2].Value = (object)clsJson.ITR.ITR1.Schedule80DD.DependentType;
                    this.spr80DD_Sheet1.Cells[i, 3].Text = clsJson.ITR.ITR1.Schedule80DD.DependentPan;
                    this.spr80DD_Sheet1.Cells[i, 4].Text = clsJson.ITR.ITR1.Schedule80DD.DependentAadhaar;
                    // The Form 10IA date uses the IsDate-guarded day-first formatting. The
                    // acknowledgement and UDID numbers follow in columns 6 and 7.
                    if (Information.IsDate(clsJson.ITR.ITR1.Schedule80DD.Form10IAFilingDate))
                        this.spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.Schedule80DD.Form10IAFilingDate).ToOADate()), "dd/MM/yyyy");
                    this.spr80DD_Sheet1.Cells[i, 6].Text = clsJson.ITR.ITR1.Schedule80DD.Form10IAAckNum;
                    this.spr80DD_Sheet1.Cells[i, 7].Text = clsJson.ITR.ITR1.Schedule80DD.UDIDNum;
                    ++i;
                }
                i = 0;
                // Schedule80U is also a single object on row 0. Its layout has no dependent
                // columns, so the filing date sits in column 2 and the acknowledgement and UDID in
                // columns 3 and 4.
                if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80U))
                {
                    if (i >= this.spr80U_Sheet1.RowCount - 1)
                        this.spr80U_Sheet1.RowCount = this.spr80U_Sheet1.RowCount + 1;
                    this.spr80U_Sheet1.Cells[i, 0].Value = (object)clsJson.ITR.ITR1.Schedule80U.NatureOfDisability;
                    if (Conversion.Val(clsJson.ITR.ITR1.Schedule80U.DeductionAmount) > 0.0)
                        this.spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(clsJson.ITR.ITR1.Schedule80U.DeductionAmount);
                    if (Information.IsDate(clsJson.ITR.ITR1.Schedule80U.Form10IAFilingDate))
                        this.spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.Schedule80U.Form10IAFilingDate).ToOADate()), "dd/MM/yyyy");
                    this.spr80U_Sheet1.Cells[i, 3].Text = clsJson.ITR.ITR1.Schedule80U.Form10IAAckNum;
                    this.spr80U_Sheet1.Cells[i, 4].Text = clsJson.ITR.ITR1.Schedule80U.UDIDNum;
                    ++i;
                }
                i = 0;
                // Both the 80GGC schedule and its detail list must be present for rows to load.
                if (!Information.IsNothing(clsJson.ITR.ITR1.Schedule80GGC) && !Information.IsNothing(clsJson.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails))
                {
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson gGccDetailsJson in clsJson.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (i >= this.spr80GGC_Sheet1.RowCount - 1)
                            this.spr80GGC_Sheet1.RowCount = this.spr80GGC_Sheet1.RowCount + 1;
                        // Column 0 gets the donation date when IsDate accepts it. Cash,
                        // other-mode, total and eligible amounts fill columns 1 to 4, and the
                        // reference number and IFSC fill columns 5 and 6.
                        if (Information.IsDate(gGccDetailsJson.DonationDate))
                            this.spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(gGccDetailsJson.DonationDate).ToOADate()), "dd/MM/yyyy");
                        this.spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(gGccDetailsJson.DonationAmtCash);
                        this.spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(gGccDetailsJson.DonationAmtOtherMode);
                        this.spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(gGccDetailsJson.DonationAmt);
                        this.spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(gGccDetailsJson.EligibleDonationAmt);
                        this.spr80GGC_Sheet1.Cells[i, 5].Text = gGccDetailsJson.TransactionRefNum;
                        this.spr80GGC_Sheet1.Cells[i, 6].Text = gGccDetailsJson.IFSCCode;
                        ++i;
                    }
                }
                // The 80GGC sheet's change handler is run by hand after loading, even when the
                // schedule was absent.
                this.spr80GGC_Change((object)null, null);
                i = 0;
                // Once TDSonSalaries exists, its TDSonSalary list is iterated directly. Each row
                // holds TAN, employer name, income chargeable and TDS, and the total box then
                // shows the file's figure.
                if (!Information.IsNothing(clsJson.ITR.ITR1.TDSonSalaries))
                {
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson tdsonsalaryJson in clsJson.ITR.ITR1.TDSonSalaries.TDSonSalary)
                    {
                        if (clsJson.ITR.ITR1.TDSonSalaries.TDSonSalary.Count >= this.sprTDS16AB_Sheet1.RowCount - 1)
                            this.sprTDS16AB_Sheet1.RowCount = this.sprTDS16AB_Sheet1.RowCount + 1;
                        this.sprTDS16AB_Sheet1.Cells[i, 0].Text = tdsonsalaryJson.EmployerOrDeductorOrCollectDetl.TAN;
                        this.sprTDS16AB_Sheet1.Cells[i, 1].Text = tdsonsalaryJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        this.sprTDS16AB_Sheet1.Cells[i, 2].Text = Conversions.ToString(tdsonsalaryJson.IncChrgSal);
                        this.sprTDS16AB_Sheet1.Cells[i, 3].Text = Conversions.ToString(tdsonsalaryJson.TotalTDSSal);
                        ++i;
                    }
                    this.txtTotTaxDeductedFrmSal.Text = Conversions.ToString(clsJson.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries);
                }
                i = 0;
                // The non-salary TDS grid loads only when the file's total for it is above zero. A
                // block whose rows exist but whose total is zero shows nothing.
                if (!Information.IsNothing(clsJson.ITR.ITR1.TDSonOthThanSals) && Conversion.Val(clsJson.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals) > 0.0)
                {
                    // num1 accumulates column 4, the total TDS on amount paid, for the row-based
                    // total shown after the loop.
                    int num1 = 0;
                    foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson othThanSalJso in clsJson.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal)
                    {
                        BriteRex.API21.ITR1U_24MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson tdsonoththansalJson = othThanSalJso;
                        if (clsJson.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Count >= this.sprTDS16A_Sheet1.RowCount - 1)
                            this.sprTDS16A_Sheet1.RowCount = this.sprTDS16A_Sheet1.RowCount + 1;
                        this.sprTDS16A_Sheet1.Cells[i, 0].Text = tdsonoththansalJson.EmployerOrDeductorOrCollectDetl.TAN;
                        this.sprTDS16A_Sheet1.Cells[i, 1].Text = tdsonoththansalJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        this.sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(tdsonoththansalJson.AmtForTaxDeduct);
                        // The deducted year, the total TDS and the amount claimed go in as raw
                        // cell values rather than text.
                        this.sprTDS16A_Sheet1.Cells[i, 3].Value = (object)tdsonoththansalJson.DeductedYr;
                        this.sprTDS16A_Sheet1.Cells[i, 4].Value = (object)tdsonoththansalJson.TotTDSOnAmtPaid;
                        this.sprTDS16A_Sheet1.Cells[i, 5].Value = (object)tdsonoththansalJson.ClaimOutOfTotTDSOnAmtPaid;
                        // The value just stored in column 4 is read back, passed through Val,
                        // added, and rounded to an int after every row using Math.Round's default
                        // half-to-even rule. For rows of 1200 and 800.5, the total is 1200 and
                        // then Round(2000.5) = 2000.
                        num1 = (int)Math.Round((double)num1 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[i, 4].Value)));
                        ++i;
                    }
                    // The claimed box shows the file's TotalTDSonOthThanSals, while the deducted
                    // box shows num1, the sum rebuilt from the grid rows.
                    this.txtTotAmtClaimed.Text = Conversions.ToString(clsJson.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals);
                    this.txtTotTaxDctdOthThanSal.Text = Conversions.ToString(num1);
                }
                i = 0;
                // The 26QC rent TDS schedule is optional, and so is its detail list.
                if (!Information.IsNothing(clsJson.ITR.ITR1.ScheduleTDS3Dtls))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson tds3detailsJson in clsJson.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details)
                        {
                            if (clsJson.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Count >= this.sprTDS26QC_Sheet1.RowCount - 1)
                                this.sprTDS26QC_Sheet1.RowCount = this.sprTDS26QC_Sheet1.RowCount + 1;
                            // Columns are 0 tenant PAN, 1 tenant Aadhaar, 2 tenant name, 3 gross
                            // receipt, 4 deduction year as text, 5 TDS deducted and 6 TDS claimed.
                            this.sprTDS26QC_Sheet1.Cells[i, 0].Text = tds3detailsJson.PANofTenant;
                            this.sprTDS26QC_Sheet1.Cells[i, 1].Text = tds3detailsJson.AadhaarofTenant;
                            this.sprTDS26QC_Sheet1.Cells[i, 2].Text = tds3detailsJson.NameOfTenant;
                            this.sprTDS26QC_Sheet1.Cells[i, 3].Text = Conversions.ToString(tds3detailsJson.GrsRcptToTaxDeduct);
                            this.sprTDS26QC_Sheet1.Cells[i, 4].Text = tds3detailsJson.DeductedYr;
                            this.sprTDS26QC_Sheet1.Cells[i, 5].Text = Conversions.ToString(tds3detailsJson.TDSDeducted);
                            this.sprTDS26QC_Sheet1.Cells[i, 6].Text = Conversions.ToString(tds3detailsJson.TDSClaimed);
                            ++i;
                        }
                    }
                    // The schedule total is set whenever ScheduleTDS3Dtls exists, even when its
                    // details list was absent.
                    this.txtTDS26QC.Text = Conversions.ToString(clsJson.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details);
                }
                i = 0;
                // The TCS schedule is optional. Columns hold collector TAN, name, amount
                // collected, collection year, total TCS and the amount claimed this year.
                if (!Information.IsNothing(clsJson.ITR.ITR1.ScheduleTCS))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.ScheduleTCS.TCS))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.ScheduletcsJSon.TCSJson tcsJson in clsJson.ITR.ITR1.ScheduleTCS.TCS)
                        {
                            if (clsJson.ITR.ITR1.ScheduleTCS.TCS.Count >= this.sprTCS_Sheet1.RowCount - 1)
                                this.sprTCS_Sheet1.RowCount = this.sprTCS_Sheet1.RowCount + 1;
                            this.sprTCS_Sheet1.Cells[i, 0].Text = tcsJson.EmployerOrDeductorOrCollectDetl.TAN;
                            this.sprTCS_Sheet1.Cells[i, 1].Text = tcsJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                            this.sprTCS_Sheet1.Cells[i, 2].Text = Conversions.ToString(tcsJson.AmtTaxCollected);
                            this.sprTCS_Sheet1.Cells[i, 3].Text = tcsJson.CollectedYr;
                            this.sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(tcsJson.TotalTCS);
                            this.sprTCS_Sheet1.Cells[i, 5].Text = Conversions.ToString(tcsJson.AmtTCSClaimedThisYear);
                            ++i;
                        }
                    }
                    // The TCS total comes from the file and is not summed from the rows.
                    this.txtTotalTCS.Text = Conversions.ToString(clsJson.ITR.ITR1.ScheduleTCS.TotalSchTCS);
                }
                i = 0;
                // The self-paid tax challans are optional. Each row holds payment type, BSR code,
                // deposit date, challan serial and amount.
                if (!Information.IsNothing(clsJson.ITR.ITR1.TaxPayments))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.TaxPayments.TaxPayment))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson taxpaymentJson in clsJson.ITR.ITR1.TaxPayments.TaxPayment)
                        {
                            if (clsJson.ITR.ITR1.TaxPayments.TaxPayment.Count >= this.sprTxPayment_Sheet1.RowCount - 1)
                                this.sprTxPayment_Sheet1.RowCount = this.sprTxPayment_Sheet1.RowCount + 1;
                            // A null payment type leaves column 0 untouched instead of clearing
                            // it.
                            if (taxpaymentJson.PaymentType != null)
                                this.sprTxPayment_Sheet1.Cells[i, 0].Text = taxpaymentJson.PaymentType;
                            this.sprTxPayment_Sheet1.Cells[i, 1].Text = taxpaymentJson.BSRCode;
                            if (Information.IsDate(taxpaymentJson.DateDep))
                                this.sprTxPayment_Sheet1.Cells[i, 2].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(taxpaymentJson.DateDep).ToOADate()), "dd/MM/yyyy");
                            this.sprTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(taxpaymentJson.SrlNoOfChaln);
                            this.sprTxPayment_Sheet1.Cells[i, 4].Text = Conversions.ToString(taxpaymentJson.Amt);
                            ++i;
                        }
                    }
                    // The challan total is taken from the file.
                    this.txtTotAdvTxAmt.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxPayments.TotalTaxPayments);
                }
                // Verification and its Declaration are read without checks. Name, father's name,
                // PAN and place are copied as text.
                this.txtFullName.Text = clsJson.ITR.ITR1.Verification.Declaration.AssesseeVerName;
                this.txtFatherName.Text = clsJson.ITR.ITR1.Verification.Declaration.FatherName;
                this.txtVerificationPAN.Text = clsJson.ITR.ITR1.Verification.Declaration.AssesseeVerPAN;
                this.txtFormPlace.Text = clsJson.ITR.ITR1.Verification.Place;
                // A capacity of "S" selects index 0 and "R" selects index 1. Any other value keeps
                // the current selection.
                string capacity = clsJson.ITR.ITR1.Verification.Capacity;
                if (Operators.CompareString(capacity, "S", false) == 0)
                    this.cboCapacity.SelectedIndex = 0;
                else if (Operators.CompareString(capacity, "R", false) == 0)
                    this.cboCapacity.SelectedIndex = 1;
                // The tax return preparer details are optional and load only when the block
                // exists.
                if (!Information.IsNothing(clsJson.ITR.ITR1.TaxReturnPreparer))
                {
                    this.txtTRPIDNo.Text = clsJson.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP;
                    this.txtNameOfTRP.Text = clsJson.ITR.ITR1.TaxReturnPreparer.NameOfTRP;
                    this.txtTRPAmount.Text = Conversions.ToString(clsJson.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov);
                }
                // The return-type handler is attached again here, so the updated-return section
                // below runs with it live.
                this.cboReturnType.SelectedIndexChanged += new System.EventHandler(this.cboReturnType_SelectedIndexChanged);
                // PartA_139_8A carries the updated-return identity and filing answers. The whole
                // section is skipped when the block is absent, and the fallbacks at the end then
                // fill the identity fields.
                if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A))
                {
                    this.mskITRUpan.Text = clsJson.ITR.ITR1.PartA_139_8A.PAN;
                    // The updated-return name is trimmed of outer spaces before display.
                    this.txtITRUAssesseeName.Text = Strings.Trim(clsJson.ITR.ITR1.PartA_139_8A.Name);
                    this.txtITRUAdhaarNo.Text = clsJson.ITR.ITR1.PartA_139_8A.AadhaarCardNo;
                    this.txtITRUAdhaarId.Text = clsJson.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId;
                    // "Y" becomes "Yes", and any other value, including a missing one, becomes
                    // "No".
                    if (Operators.CompareString(clsJson.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
                        this.cboITRUAssyr.Text = "Yes";
                    else
                        this.cboITRUAssyr.Text = "No";
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                        this.cboITRUField139.SelectedIndex = (int)Math.Round(Conversions.ToDouble(clsJson.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1.0);
                    // The details of the earlier return are optional. The form type is written as
                    // combo text, the acknowledgement number as text, and the filing date only
                    // when non-null.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.Applicable_139_8A))
                    {
                        this.cboITRUITRType.Text = clsJson.ITR.ITR1.PartA_139_8A.Applicable_139_8A.ITRForm;
                        this.txtITRUAck.Text = clsJson.ITR.ITR1.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
                        // This date is checked only for null, not with IsDate, so a value that is
                        // present must parse as a date.
                        if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
                            this.mskITRUDate.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate).ToOADate()), "dd/MM/yyyy");
                    }
                    // As with the other yes/no answers here, only "Y" gives "Yes".
                    if (Operators.CompareString(clsJson.ITR.ITR1.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
                        this.cboITRUfill139.Text = "Yes";
                    else
                        this.cboITRUfill139.Text = "No";
                   
                    // The form-updating value is written straight into the combo's text.
                    this.cboITRUpdatingInc.Text = clsJson.ITR.ITR1.PartA_139_8A.ITRFormUpdatingInc;
                    i = 0;
                    // The updating-income block is optional. Its reasons list fills column 0 of
                    // the reasons grid as raw values, with the same spare-row growth.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc))
                    {
                        if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson updatingIncDtlsJson in clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                            {
                                if (i >= this.sprITRUReasons_Sheet1.RowCount - 1)
                                    this.sprITRUReasons_Sheet1.RowCount = this.sprITRUReasons_Sheet1.RowCount + 1;
                                this.sprITRUReasons_Sheet1.Cells[i, 0].Value = (object)updatingIncDtlsJson.ReasonsForUpdatingIncome;
                                ++i;
                            }
                        }
                        // The DIN and notice date load whenever UpdatingInc exists, whether or not
                        // the reasons list was present.
                        this.txtDINNo.Text = clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc.DIN;
                        if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc.DateofNotice))
                            this.mskDate148.Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(clsJson.ITR.ITR1.PartA_139_8A.UpdatingInc.DateofNotice).ToOADate()), "dd/MM/yyyy");
                    }
                    // The same one-based-to-zero-based conversion is used as for the earlier
                    // combo, but an empty string is also skipped here: "3" selects index 2.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod) && Operators.CompareString(clsJson.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
                        this.cboITRUTaxReturn.SelectedIndex = (int)Math.Round(Conversions.ToDouble(clsJson.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod) - 1.0);
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL) && !Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation))
                    {
                        if (Operators.CompareString(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                            this.cboITRUTaxcredit.Text = "Yes";
                        else
                            this.cboITRUTaxcredit.Text = "No";
                    }
                    i = 0;
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL))
                    {
                        if (Operators.CompareString(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
                            this.cboITRUTaxcredit.Text = "Yes";
                        else
                            this.cboITRUTaxcredit.Text = "No";
                        // The per-year details load only when UDYear exists, and its
                        // UnabsorbedDepreciationYearDtls list is iterated directly. Columns take
                        // the year, the effect flag and the return type as raw values.
                        if (!Information.IsNothing(clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear))
                        {
                            foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson unabsorbedDepreciationYearDtl in clsJson.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                            {
                                if (i >= this.sprITRUReturn_Sheet1.RowCount - 1)
                                    this.sprITRUReturn_Sheet1.RowCount = this.sprITRUReturn_Sheet1.RowCount + 1;
                                this.sprITRUReturn_Sheet1.Cells[i, 0].Value = (object)unabsorbedDepreciationYearDtl.UnabsorbedDepreciationYear;
                                this.sprITRUReturn_Sheet1.Cells[i, 1].Value = (object)unabsorbedDepreciationYearDtl.ReturnFiledEffectFlg;
                                this.sprITRUReturn_Sheet1.Cells[i, 2].Value = (object)unabsorbedDepreciationYearDtl.ReturnType;
                                ++i;
                            }
                        }
                    }
                }
                // PartB_ATI carries the updated-return computation. When absent, none of its boxes
                // or grids change, and the two payment handlers are not called.
                if (!Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI))
                {
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc))
                    {
                        // Each income head passes through Conversion.Val before display, so the
                        // box shows a number's plain string form. A textual value keeps only its
                        // leading numeric part: "1500abc" shows as 1500.
                        this.txtITRUSal.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.Salaries));
                        this.txtITRUHP.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromHP));
                        this.txtITRUBP.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromBP));
                        this.txtITRUCG.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromCG));
                        this.txtITRUOS.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromOS));
                        this.txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.HeadOfInc.Total));
                    }
                    // The remaining computation figures go through the same Val step, giving
                    // numeric text even when the file stores them as strings.
                    this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.LatestTotInc));
                    this.txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.UpdatedTotInc));
                    this.txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.AmtPayable));
                    this.txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.AmtRefundable));
                    this.txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.LastAmtPayable));
                    this.txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.Refund));
                    this.txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.TotRefund));
                    this.txtITRU234F.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.FeeIncUS234F));
                    this.txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.RegAssessementTAX));
                    this.txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.AggrLiabilityRefund));
                    this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.AggrLiabilityNoRefund));
                    this.txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.AddtnlIncTax));
                    this.txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.NetPayable));
                    this.txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.TaxUS140B));
                    this.txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.TaxDue10_11));
                    i = 0;
                    // The first set of ITR-U tax payments needs ScheduleIT1, TaxPayment1 and the
                    // ITTaxPayments list to be present.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT1) && !Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1) && !Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson ittTaxPaymentsJson in clsJson.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments)
                        {
                            // Growth here is measured against NonEmptyRowCount, the count of rows
                            // that already hold data, rather than against the total RowCount used
                            // by the other grids.
                            if (i >= this.sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                                this.sprITRUTxPayment_Sheet1.RowCount = this.sprITRUTxPayment_Sheet1.RowCount + 1;
                            this.sprITRUTxPayment_Sheet1.Cells[i, 0].Text = ittTaxPaymentsJson.BSRCode;
                            if (Information.IsDate(ittTaxPaymentsJson.DateDep))
                                this.sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(ittTaxPaymentsJson.DateDep).ToOADate()), "dd/MM/yyyy");
                            // The challan serial is a raw value, while the deposit date is
                            // formatted day first only when IsDate accepts it.
                            this.sprITRUTxPayment_Sheet1.Cells[i, 2].Value = (object)ittTaxPaymentsJson.SrlNoOfChaln;
                            this.sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(ittTaxPaymentsJson.Amt);
                            ++i;
                        }
                    }
                    // The first payment sheet's change handler runs by hand after loading, even
                    // when no rows were written, because the call sits outside the null checks.
                    this.sprITRUTxPayment_Change((object)null, null);
                    i = 0;
                    // The second ITR-U payment schedule mirrors the first on its own sheet, with
                    // the same three-level null check and growth rule.
                    if (!Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT2) && !Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2) && !Information.IsNothing(clsJson.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments))
                    {
                        foreach (BriteRex.API21.ITR1U_24MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson ittTaxPaymentsJson in clsJson.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments)
                        {
                            if (i >= this.sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                                this.sprITRUTxPayment2_Sheet1.RowCount = this.sprITRUTxPayment2_Sheet1.RowCount + 1;
                            this.sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = ittTaxPaymentsJson.BSRCode;
                            if (Information.IsDate(ittTaxPaymentsJson.DateDep))
                                this.sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(DateTime.FromOADate(Conversions.ToDate(ittTaxPaymentsJson.DateDep).ToOADate()), "dd/MM/yyyy");
                            this.sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = (object)ittTaxPaymentsJson.SrlNoOfChaln;
                            this.sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(ittTaxPaymentsJson.Amt);
                            ++i;
                        }
                    }
                    // The second sheet's handler is called the same way, and the 89 relief figure
                    // then goes through Val like the other PartB_ATI values.
                    this.sprITRUTxPayment2_Change((object)null, null);
                    this.txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(clsJson.ITR.ITR1.PartB_ATI.ReleifUS89));
                }
                // These fallbacks read the form's own controls rather than the file. If the file
                // left the updated-return PAN empty, the main PAN shown on the form is used
                // instead.
                if (Operators.CompareString(this.mskITRUpan.Text, "", false) == 0)
                    this.mskITRUpan.Text = this.txtPAN.Text;
                // The name is rebuilt from the three trimmed name boxes joined by single spaces,
                // then trimmed at the ends. An empty middle name leaves two spaces inside: "X", ""
                // and "Y" give "X  Y".
                if (Operators.CompareString(this.txtITRUAssesseeName.Text, "", false) == 0)
                    this.txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(this.txtFirstName.Text) + " " + Strings.Trim(this.txtMiddleName.Text) + " " + Strings.Trim(this.txtLastName.Text));
                // Returning here when the updated-return Aadhaar is already filled means the main
                // Aadhaar is copied only into an empty box.
                if (Operators.CompareString(this.txtITRUAdhaarNo.Text, "", false) != 0)
                    return;
                this.txtITRUAdhaarNo.Text = this.txtAadharNo.Text;
            }
        }
    }
}
