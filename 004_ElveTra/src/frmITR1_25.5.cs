/*
 * Fills the ITR-1 entry form from a return saved as JSON. ImportJSon reads the whole file and lets
 * Newtonsoft.Json build an ITR1_25MainJson object graph from it. It then walks that graph in a
 * fixed order, copying personal details, filing status, income, Chapter VI-A deductions, tax
 * computation, bank accounts and each schedule into text boxes, combo boxes and FarPoint spread
 * sheets. Codes in the file become display text either through inline comparisons or through
 * helpers on TPITRMod1 and clsITRItems. Several sheets add rows as items arrive, and after some
 * sheets are filled their change handlers are called directly so that their logic runs over the
 * imported rows.
 */
using System;
using System.Windows.Forms;
using System.IO;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR1_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Loads the JSON at Jsonpath and copies it into the form's controls. A file with no
		/// top-level ITR object changes nothing. A file whose ITR has no ITR1 part shows a message
		/// and stops before any control is written. Controls are overwritten but never cleared
		/// first, so boxes and sheet cells that the file does not reach keep what they held before
		/// the import. Nothing in the method catches exceptions, so failures while reading, parsing
		/// or following a missing nested object reach the caller.
		/// </summary>
		private void ImportJSon(string Jsonpath)
			{
				
				ITR1_25MainJson ITR1 = new ITR1_25MainJson();
				// ReadAllText loads the whole file as one string, and DeserializeObject maps its
				// JSON properties by name onto the ITR1_25MainJson graph that every later step
				// reads from.
				ITR1 = JsonConvert.DeserializeObject<ITR1_25MainJson>(System.IO.File.ReadAllText(Jsonpath));
				// i is the running row index shared by every sheet loop below; each section that
				// writes rows sets it back to 0 before its first row.
				int i = 0;
				
				// The whole import sits inside this test, so JSON without an ITR object leaves
				// every control as it was.
				if (ITR1.ITR != null) {
					// Detaches cboReturnType's SelectedIndexChanged handler while the form is
					// filled; the matching reattachment is the last statement of this block.
					cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
					// An ITR object without an ITR1 member is rejected here with a message, before
					// any field is copied.
					if (Information.IsNothing(ITR1.ITR.ITR1)) {
						TPITRMod1.ShowErrorMessage("Please select ITR-1 Json file.");
						return;
					}
					// First and middle names are copied only when present, so a null keeps the
					// box's earlier text; from the surname on, fields are assigned without a null
					// test. PersonalInfo, AssesseeName and Address are dereferenced without checks
					// and must exist in the file.
					if (!Information.IsNothing(ITR1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName)) {
						txtFirstName.Text = ITR1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName;
					}

					if (!Information.IsNothing(ITR1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName)) {
						txtMiddleName.Text = ITR1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName;
					}

					txtLastName.Text = ITR1.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName;
					txtPAN.Text = ITR1.ITR.ITR1.PersonalInfo.PAN;
					txtAddress1.Text = ITR1.ITR.ITR1.PersonalInfo.Address.ResidenceNo;
					txtAddress2.Text = ITR1.ITR.ITR1.PersonalInfo.Address.ResidenceName;
					txtAddress3.Text = ITR1.ITR.ITR1.PersonalInfo.Address.RoadOrStreet;
					txtAddress4.Text = ITR1.ITR.ITR1.PersonalInfo.Address.LocalityOrArea;
						txtCity.Text = ITR1.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict;
					// DecodeState turns the file's StateCode into the text the state combo shows;
					// PIN and mobile number are rendered as text with Conversions.ToString.
					cboState.Text = TPITRMod1.DecodeState(ITR1.ITR.ITR1.PersonalInfo.Address.StateCode);
					txtPIN.Text = Conversions.ToString(ITR1.ITR.ITR1.PersonalInfo.Address.PinCode);
					txtMobileNo1.Text = Conversions.ToString(ITR1.ITR.ITR1.PersonalInfo.Address.MobileNo);
					// TrimSpaces is applied to the e-mail here and to the Aadhaar number below
					// before they are shown.
					txtEmail.Text = TPITRMod1.TrimSpaces(ITR1.ITR.ITR1.PersonalInfo.Address.EmailAddress);
					// The date of birth is written only when IsDate accepts the stored string; it
					// is then parsed with ToDate and rewritten in the dd/MM/yyyy layout the masked
					// box expects, with two-digit day and month.
					if (Information.IsDate(ITR1.ITR.ITR1.PersonalInfo.DOB)) {
						mskDOB.Text = Strings.Format(Conversions.ToDate(ITR1.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy");
					}

					txtAadharNo.Text = TPITRMod1.TrimSpaces(ITR1.ITR.ITR1.PersonalInfo.AadhaarCardNo);
					// clsITRItems.EmployerCategory maps the category code from the file to the
					// text set on the employer-category combo.
					cboEmployerCategory.Text =  clsITRItems.EmployerCategory(ITR1.ITR.ITR1.PersonalInfo.EmployerCategory);


					// ReturnFileSec is matched against a fixed list of codes, each selecting one
					// position in cboReturnCode: 11, 12, 13, 14, 17, 18 and 20 take positions 0 to
					// 6, and 16 takes position 7. The list is not in numeric order, so a change to
					// the combo's items needs these indexes changed with it. A code outside the
					// list leaves the current selection in place.
					int RetType = ITR1.ITR.ITR1.FilingStatus.ReturnFileSec;
					if (RetType == Conversions.ToInteger("11")) {
						cboReturnCode.SelectedIndex = 0;
					} else if (RetType == Conversions.ToInteger("12")) {
						cboReturnCode.SelectedIndex = 1;
					} else if (RetType == Conversions.ToInteger("13")) {
						cboReturnCode.SelectedIndex = 2;
					} else if (RetType == Conversions.ToInteger("14")) {
						cboReturnCode.SelectedIndex = 3;
					} else if (RetType == Conversions.ToInteger("17")) {
						cboReturnCode.SelectedIndex = 4;
					} else if (RetType == Conversions.ToInteger("18")) {
						cboReturnCode.SelectedIndex = 5;
					} else if (RetType == Conversions.ToInteger("20")) {
						cboReturnCode.SelectedIndex = 6;
					} else if (RetType == Conversions.ToInteger("16")) {
						cboReturnCode.SelectedIndex = 7;
					}

					// The file stores only the opt-out choice, and the form shows both it and its
					// inverse. Y gives opt-out Yes and new regime No, N gives the reverse, and any
					// other value changes neither combo.
					if (Operators.CompareString(ITR1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0) {
						cboNewregmOUT.Text = "Yes";
						cboNewTaxRegime.Text = "No";
					} else if (Operators.CompareString(ITR1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "N", false) == 0) {
						cboNewregmOUT.Text = "No";
						cboNewTaxRegime.Text = "Yes";
					}

					// Unlike the Y/N pairs around it, this test has no N branch: any value other
					// than exactly Y shows No.
					if (Operators.CompareString(ITR1.ITR.ITR1.FilingStatus.SeventhProvisio139, "Y", false) == 0) {
						cboSevenProvo.Text = "Yes";
					} else {
						cboSevenProvo.Text = "No";
					}

					// The foreign-travel amount is copied only with a Y flag. An N flag sets the
					// combo to No but leaves txtTravelExpenses as it was, and any other flag
					// changes neither control.
					string Flg = ITR1.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg;
					if (Operators.CompareString(Flg, "Y", false) == 0) {
						cboTravelExpenses.Text = "Yes";
						txtTravelExpenses.Text = Conversions.ToString(ITR1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii);
					} else if (Operators.CompareString(Flg, "N", false) == 0) {
						cboTravelExpenses.Text = "No";
					}


					// The electricity flag follows the same scheme: its amount, taken from
					// AmtSeventhProvisio139iii, is copied only with Y.
					string Flg1 = ITR1.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg;
					if (Operators.CompareString(Flg1, "Y", false) == 0) {
						cboElectric.Text = "Yes";
						txtElectric.Text = Conversions.ToString(ITR1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii);
					} else if (Operators.CompareString(Flg1, "N", false) == 0) {
						cboElectric.Text = "No";
					}

					// As with SeventhProvisio139, any value other than Y reads as No.
					if (Operators.CompareString(ITR1.ITR.ITR1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0) {
						cboclauseiv7provisio139i.Text = "Yes";
					} else {
						cboclauseiv7provisio139i.Text = "No";
					}
					


					// Rows are written only when the detail list exists. The growth test keeps one
					// empty row below the last filled one: with RowCount 3 and i = 2, the test 2
					// >= 2 grows the sheet to 4, row 2 is written and row 3 stays blank. The
					// nature goes in as the cell Value and the amount as Text.
					if (!Information.IsNothing(ITR1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls)) {
						i = 0;
						foreach (var clauseiv7provisio139iDtl in ITR1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls) {
							if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1) {
								sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
							}
							sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = clauseiv7provisio139iDtl.clauseiv7provisio139iNature;
							sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(clauseiv7provisio139iDtl.clauseiv7provisio139iAmount);
							i += 1;
						}
					}


					// Receipt and notice numbers are copied as stored. The three dates that follow
					// are shown only when they pass IsDate, each reformatted to dd/MM/yyyy.
					txtAcknowNo.Text = ITR1.ITR.ITR1.FilingStatus.ReceiptNo;
					txtNoticeNumber.Text = ITR1.ITR.ITR1.FilingStatus.NoticeNo;

					if (Information.IsDate(ITR1.ITR.ITR1.FilingStatus.OrigRetFiledDate) && Information.IsDate(ITR1.ITR.ITR1.FilingStatus.OrigRetFiledDate)) {
						txtRetDate.Text = Strings.Format(Conversions.ToDate(ITR1.ITR.ITR1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
					}
					if (Information.IsDate(ITR1.ITR.ITR1.FilingStatus.NoticeDateUnderSec)) {
						mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR1.ITR.ITR1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
					}
					if (Information.IsDate(ITR1.ITR.ITR1.FilingStatus.ItrFilingDueDate)) {
						cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR1.ITR.ITR1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
					}

					// The salary figures from ITR1_IncomeDeductions map one to one onto the salary
					// text boxes. ITR1_IncomeDeductions itself is not null-checked anywhere in
					// this method.
					txtSal.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.Salary);
					txtSalPer.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue);
					txtSalLieu.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary);
					txtSalNotified89A.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A);

					// Each 89A entry puts the country code in column 0 and the amount in column 1,
					// both as raw Values, with the same spare-row growth as above.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType)) {
						i = 0;
						foreach (var IncomeNotified89ATyp in ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType) {
							if (i >= sprSal89A_Sheet1.RowCount - 1) {
								sprSal89A_Sheet1.RowCount += 1;
							}
							sprSal89A_Sheet1.Cells[i, 0].Value = IncomeNotified89ATyp.NOT89ACountrycode;
							sprSal89A_Sheet1.Cells[i, 1].Value = IncomeNotified89ATyp.NOT89AAmount;
							i += 1;
						}
					}

					txtSalOthNotified89A.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A);
					// AllwncExemptUs10 is dereferenced for its total before its details list is
					// null-checked, so the container itself must be present.
					txtSalAllow.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10);

					i = 0;
					if (!Information.IsNothing(ITR1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls)) {
						foreach (var AllwncExemptUs10Dtls in ITR1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls) {
							// Here the growth test uses the list's Count instead of i, so the
							// sheet gains one row per item while Count >= RowCount - 1 holds.
							// Three items on a two-row sheet pass 3 >= 1, 3 >= 2 and 3 >= 3,
							// ending with five rows and rows 0 to 2 filled. The same Count-based
							// test appears in the 80G, TDS, TCS and tax-payment loops below.
							if (ITR1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= sprSalAllowance_Sheet1.RowCount - 1) {
								sprSalAllowance_Sheet1.RowCount += 1;
							}
							// Columns are nature, other-nature description and amount, all written
							// as raw Values.
							sprSalAllowance_Sheet1.Cells[i, 0].Value = AllwncExemptUs10Dtls.SalNatureDesc;
							sprSalAllowance_Sheet1.Cells[i, 1].Value = AllwncExemptUs10Dtls.SalOthNatOfInc;
							sprSalAllowance_Sheet1.Cells[i, 2].Value = AllwncExemptUs10Dtls.SalOthAmount;
							i += 1;
						}
					}

					// Relief under 89A, net salary, the three section 16 deduction figures and
					// income from salary are copied as stored; none of them is recomputed here.
					txtIncreliefus89A.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A);
					txtSalNet.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.NetSalary);
					txtSal16iaDed.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia);
					txtSal16iiDed.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii);
					txtSal16iiiDed.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii);
					txtSalIncome.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal);

					// The house-property type is tested only when present. S selects index 1, L
					// index 0 and D index 2, so the combo's items run L, S, D. Any other code
					// leaves the selection as it was.
					if (ITR1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP != null) {
						if (Operators.CompareString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "S", false) == 0) {
							cboHPType.SelectedIndex = 1;
						} else if (Operators.CompareString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "L", false) == 0) {
							cboHPType.SelectedIndex = 0;
						} else if (Operators.CompareString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP, "D", false) == 0) {
							cboHPType.SelectedIndex = 2;
						}
					}

					// The house-property amounts, from gross rent through total income, and income
					// from other sources are copied without conditions.
					txtHPRent.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived);
					txtHPMuncipal.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth);
					txtHPAnnu.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue);
					txtHP30.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction);
					txtHpInterest.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable);
					txtHPUnrealiseRent.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd);
					txtHouseIncome.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP);
					txtOtherIncome.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc);

					i = 0;
					// Only OthersInc is null-checked before its OthersIncDtlsOthSrc list is
					// walked. Each entry writes nature (Value), description (Text) and amount
					// (Value) into row i of sprOS, with the spare-row growth.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc)) {
						foreach (var OthersIncDtlsOthSrcJson in ITR1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc) {
							if (i >= sprOS_Sheet1.RowCount - 1) {
								sprOS_Sheet1.RowCount += 1;
							}
							sprOS_Sheet1.Cells[i, 0].Value = OthersIncDtlsOthSrcJson.OthSrcNatureDesc;
							sprOS_Sheet1.Cells[i, 1].Text = OthersIncDtlsOthSrcJson.OthSrcOthNatOfInc;
							sprOS_Sheet1.Cells[i, 2].Value = OthersIncDtlsOthSrcJson.OthSrcOthAmount;


							// A DIV entry also fills row 0 of the accrual sheet. Columns 1 to 5
							// take the five DateRange buckets in the order Upto15Of6, Upto15Of9,
							// Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3. A second DIV
							// entry writes the same cells, so the last one is what shows.
							if (Operators.CompareString(OthersIncDtlsOthSrcJson.OthSrcNatureDesc, "DIV", false) == 0) {
								sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.DividendInc.DateRange.Upto15Of6);
								sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.DividendInc.DateRange.Upto15Of9);
								sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.DividendInc.DateRange.Up16Of9To15Of12);
								sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.DividendInc.DateRange.Up16Of12To15Of3);
								sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.DividendInc.DateRange.Up16Of3To31Of3);
							}

							// A NOT89A entry first resets row i's cell type through
							// Set80ComboCellTypeText with the 89A key. It then overwrites columns
							// 1 and 2 with the country name from Get89ACountry and the amount.
							// Every inner NOT89A item writes that same row, so with several items
							// the last one remains. The entry's accrual buckets go to row 1 of the
							// accrual sheet, using the DIV column layout.
							if (Operators.CompareString(OthersIncDtlsOthSrcJson.OthSrcNatureDesc, "NOT89A", false) == 0) {
								// The sheet is copied to a local so it can be passed by ref, and
								// whatever the helper leaves in the local is stored back into
								// sprOS_Sheet1.
								FarPoint.Win.Spread.SheetView sheet = sprOS_Sheet1;
								TPITRMod1.Set80ComboCellTypeText("89A", (short)i, ref sheet);
								sprOS_Sheet1 = sheet;
								if (!Information.IsNothing(OthersIncDtlsOthSrcJson.NOT89A)) {
									foreach (var NOT89AJson in OthersIncDtlsOthSrcJson.NOT89A) {
										sprOS_Sheet1.Cells[i, 1].Text = clsITRItems.Get89ACountry(NOT89AJson.NOT89ACountrycode);
										sprOS_Sheet1.Cells[i, 2].Value = NOT89AJson.NOT89AAmount;
									}
								}
								sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.NOT89AInc.DateRange.Upto15Of6);
								sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.NOT89AInc.DateRange.Upto15Of9);
								sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.NOT89AInc.DateRange.Up16Of9To15Of12);
								sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.NOT89AInc.DateRange.Up16Of12To15Of3);
								sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(OthersIncDtlsOthSrcJson.NOT89AInc.DateRange.Up16Of3To31Of3);
							}
							// i advances once per other-source entry, whatever its nature, so
							// sprOS rows line up with the file's list order.
							i += 1;
						}

						// These four totals sit inside the OthersInc check, so a file without
						// OthersInc leaves the 57(iia), relief and gross-total boxes unchanged.
						txtDed57iia.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia);
						txtIncreliefus89AOS.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS);
						txtGrossTotalIncome.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome);
						txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A);
					}

                    //Deductions
                    i = 0;

					// RowCount is forced to 20, which is exactly the number of sections tested
					// below, so all of them can have a row at once. Rows are packed: a section
					// whose claimed amount is zero or negative gets no row, and the next positive
					// section takes its place. With only 80C and 80D positive, 80C lands in row 0
					// and 80D in row 1. Cells in rows beyond the packed ones are not cleared.
					sprDeduction_Sheet1.RowCount = 20;
					// Conversion.Val turns the claimed amount into a double for the test. Column 0
					// gets the section label, column 1 the UsrDeductUndChapVIA amount and column 2
					// the DeductUndChapVIA amount for the same section; both containers are read
					// without null checks.
					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC);
						// The 80CCC, 80CCD employee/self-employed and 80CCD1B rows each repeat the
						// same PRANNum in column 3.
						sprDeduction_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE);
						sprDeduction_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B);
						sprDeduction_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum;
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD);
						// This uses the same by-ref round trip as the 89A row. The 80DD key
						// changes row i's cell type after its amounts have been written.
						FarPoint.Win.Spread.SheetView sheet = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText("80DD", (short)i, ref sheet);
						sprDeduction_Sheet1 = sheet;
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB);
						// 80DDB writes the disease name to column 4 before the cell type is set,
						// and the user-type text to column 3 after it. get80DDBUserTypeText
						// converts the stored user-type code into that text.
						sprDeduction_Sheet1.Cells[i, 4].Value = ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
						FarPoint.Win.Spread.SheetView sheet = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText("80DDB", (short)i, ref sheet);
						sprDeduction_Sheet1 = sheet;
						sprDeduction_Sheet1.Cells[i, 3].Text = TPITRMod1.get80DDBUserTypeText(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG);
						// The 80GG row carries the Form 10BA acknowledgement number in column 3.
						sprDeduction_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum;
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U);
						i = i + 1;
					}

					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA);
						i = i + 1;
					}
                    if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB);
						i = i + 1;
					}

					// The label written is 80CCH, while both amounts come from the AnyOthSec80CCH
					// fields.
					if (Conversion.Val(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0d) {
						sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
						sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH);
						sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH);
						i = i + 1;
					}

					// The claimed and allowed Chapter VI-A totals are taken from the file, not
					// summed from the rows written above.
					txtDeduction.Text =  Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions);
					txtTotalDeduction.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions);

					i = 0;
					// Both the container and its list are checked. OthNatOfInc is written only
					// when present, so a null keeps whatever column 1 held.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10) && !Information.IsNothing(ITR1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls)) {
						foreach (var ExemptIncAgriOthUs10Dtls in ITR1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls) {
							if (i >= sprExemptIncome_Sheet1.RowCount - 1) {
								sprExemptIncome_Sheet1.RowCount += 1;
							}
							sprExemptIncome_Sheet1.Cells[i, 0].Value = ExemptIncAgriOthUs10Dtls.NatureDesc;
							if (!Information.IsNothing(ExemptIncAgriOthUs10Dtls.OthNatOfInc)) {
								sprExemptIncome_Sheet1.Cells[i, 1].Value = ExemptIncAgriOthUs10Dtls.OthNatOfInc;
							}
							sprExemptIncome_Sheet1.Cells[i, 2].Value = ExemptIncAgriOthUs10Dtls.OthAmount;
							i += 1;
						}
					}

					// The exempt-income sheet's change handler is called directly with null sender
					// and arguments once all rows are in, so that handler must work with nulls.
					// The same direct call follows the 80GGC, loan-interest and 80C sheets below.
					sprExemptIncome_Change(null, null);

					// The tax-computation and taxes-paid figures come straight from
					// ITR1_TaxComputation, its IntrstPay part and TaxPaid.TaxesPaid; none of these
					// objects is null-checked.
					txtTaxPayableIncome.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable);
					txt87A.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.Rebate87A);
					txtTaxPayableAfterRebate.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate);
					txtEducationCess.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.EducationCess);
					txtTaxPlusSCEduCess.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability);
					txtRelief89.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.Section89);
					txtBalanceTaxPayable.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability);
					txtTotIntrstPayable.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay);
					txtInterest234A.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A);
					txtInterest234B.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B);
					txtInterest234C.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C);
					txtInterest234F.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F);
					txtTotTxplsIntrst.Text = Conversions.ToString(ITR1.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay);
					txtAdvTaxPaid.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax);
					txtTDSPaid.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPaid.TaxesPaid.TDS);
					txtTCSPaid.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPaid.TaxesPaid.TCS);
					txtSATaxPaid.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax);
					txtTotalTaxPaid.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid);
					// Here data moves from the form into the model: txtTaxPayable's current text
					// is parsed by Conversions.ToLong and stored in the local object's
					// TaxPaid.BalTaxPayable.
					ITR1.ITR.ITR1.TaxPaid.BalTaxPayable = Conversions.ToLong(txtTaxPayable.Text);
					txtRefund.Text = Conversions.ToString(ITR1.ITR.ITR1.Refund.RefundDue);
					
					i = 0;
					// Bank accounts fill sprSchBA with the i-based spare-row growth, and
					// AccountType goes in as a raw Value. UseForRefund is compared with the
					// strings true and false, so any other value leaves column 4 as it was.
					foreach (var BankDetailTypejson in ITR1.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails)
                        {
							if (i >= sprSchBA_Sheet1.RowCount - 1)
							{
								sprSchBA_Sheet1.RowCount += 1;
							}
							sprSchBA_Sheet1.Cells[i, 0].Text = BankDetailTypejson.IFSCCode;
							sprSchBA_Sheet1.Cells[i, 1].Text = BankDetailTypejson.BankName;
							sprSchBA_Sheet1.Cells[i, 2].Text = BankDetailTypejson.BankAccountNo;
							sprSchBA_Sheet1.Cells[i, 3].Value = BankDetailTypejson.AccountType;

							if (Operators.CompareString(BankDetailTypejson.UseForRefund, "true", false) == 0) {
								sprSchBA_Sheet1.Cells[i, 4].Text = "Yes";
							} else if (Operators.CompareString(BankDetailTypejson.UseForRefund, "false", false) == 0) {
								sprSchBA_Sheet1.Cells[i, 4].Text = "No";
							}
							i += 1;
                        };

					//'80G 100% without limit
					i = 0;
					// Schedule 80G has four categories, each on its own sheet (A to D) with one
					// shared layout. The columns are 0 name, 1 address, 2 city, 3 state text from
					// DecodeState, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total and 10
					// eligible. A category's totals are copied only when that category exists, and
					// the four overall totals only when Schedule80G does.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don100Percent)) {
							if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan)) {
								foreach (var DoneewithpanJson in ITR1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan) {
									// Count-based growth, as in the allowance loop.
									if (ITR1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Count >= spr80GA_Sheet1.RowCount - 1) {
										spr80GA_Sheet1.RowCount += 1;
									}
									spr80GA_Sheet1.Cells[i, 0].Text = DoneewithpanJson.DoneeWithPanName;
									spr80GA_Sheet1.Cells[i, 5].Text = DoneewithpanJson.DoneePAN;
									spr80GA_Sheet1.Cells[i, 6].Text = DoneewithpanJson.ArnNbr;
									spr80GA_Sheet1.Cells[i, 1].Text = DoneewithpanJson.AddressDetail.AddrDetail;
									spr80GA_Sheet1.Cells[i, 2].Text = DoneewithpanJson.AddressDetail.CityOrTownOrDistrict;
									spr80GA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(DoneewithpanJson.AddressDetail.StateCode);
									spr80GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(DoneewithpanJson.AddressDetail.PinCode);
									spr80GA_Sheet1.Cells[i, 7].Text = Conversions.ToString(DoneewithpanJson.DonationAmtCash);
									spr80GA_Sheet1.Cells[i, 8].Text = Conversions.ToString(DoneewithpanJson.DonationAmtOtherMode);
									spr80GA_Sheet1.Cells[i, 9].Text = Conversions.ToString(DoneewithpanJson.DonationAmt);
									spr80GA_Sheet1.Cells[i, 10].Text = Conversions.ToString(DoneewithpanJson.EligibleDonationAmt);
									i = i + 1;
								}
							}

							txtCashDonationA.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash);
							txtOthDonationA.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
							txtAmtDonationA.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent);
							txtELgAmtDonationA.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent);
						}

						//80G 50% without limit
						i = 0;
						// This category uses the same layout and growth on spr80GB, with totals
						// into the B boxes.
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd)) {
							if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)) {
								foreach (var DoneewithpanJson in ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan) {
									if (ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= spr80GB_Sheet1.RowCount - 1) {
										spr80GB_Sheet1.RowCount += 1;
									}
									spr80GB_Sheet1.Cells[i, 0].Text = DoneewithpanJson.DoneeWithPanName;
									spr80GB_Sheet1.Cells[i, 5].Text = DoneewithpanJson.DoneePAN;
									spr80GB_Sheet1.Cells[i, 6].Text = DoneewithpanJson.ArnNbr;
									spr80GB_Sheet1.Cells[i, 1].Text = DoneewithpanJson.AddressDetail.AddrDetail;
									spr80GB_Sheet1.Cells[i, 2].Text = DoneewithpanJson.AddressDetail.CityOrTownOrDistrict;
									spr80GB_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(DoneewithpanJson.AddressDetail.StateCode);
									spr80GB_Sheet1.Cells[i, 4].Text = Conversions.ToString(DoneewithpanJson.AddressDetail.PinCode);
									spr80GB_Sheet1.Cells[i, 7].Text = Conversions.ToString(DoneewithpanJson.DonationAmtCash);
									spr80GB_Sheet1.Cells[i, 8].Text = Conversions.ToString(DoneewithpanJson.DonationAmtOtherMode);
									spr80GB_Sheet1.Cells[i, 9].Text = Conversions.ToString(DoneewithpanJson.DonationAmt);
									spr80GB_Sheet1.Cells[i, 10].Text = Conversions.ToString(DoneewithpanJson.EligibleDonationAmt);
									i = i + 1;
								}
							}

							txtCashDonationB.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
							txtOthDonationB.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
							txtAmtDonationB.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
							txtELgAmtDonationB.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
						}

						//80G 100% with limit
						i = 0;
						// This category goes to spr80GC with the same layout, and its totals to
						// the C boxes.
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd)) {
							if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan)) {
								foreach (var DoneewithpanJson in ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan) {
									if (ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= spr80GC_Sheet1.RowCount - 1) {
										spr80GC_Sheet1.RowCount += 1;
									}
									spr80GC_Sheet1.Cells[i, 0].Text = DoneewithpanJson.DoneeWithPanName;
									spr80GC_Sheet1.Cells[i, 5].Text = DoneewithpanJson.DoneePAN;
									spr80GC_Sheet1.Cells[i, 6].Text = DoneewithpanJson.ArnNbr;
									spr80GC_Sheet1.Cells[i, 1].Text = DoneewithpanJson.AddressDetail.AddrDetail;
									spr80GC_Sheet1.Cells[i, 2].Text = DoneewithpanJson.AddressDetail.CityOrTownOrDistrict;
									spr80GC_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(DoneewithpanJson.AddressDetail.StateCode);
									spr80GC_Sheet1.Cells[i, 4].Text = Conversions.ToString(DoneewithpanJson.AddressDetail.PinCode);
									spr80GC_Sheet1.Cells[i, 7].Text = Conversions.ToString(DoneewithpanJson.DonationAmtCash);
									spr80GC_Sheet1.Cells[i, 8].Text = Conversions.ToString(DoneewithpanJson.DonationAmtOtherMode);
									spr80GC_Sheet1.Cells[i, 9].Text = Conversions.ToString(DoneewithpanJson.DonationAmt);
									spr80GC_Sheet1.Cells[i, 10].Text = Conversions.ToString(DoneewithpanJson.EligibleDonationAmt);
									i = i + 1;
								}
							}

							txtCashDonationC.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
							txtOthDonationC.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
							txtAmtDonationC.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
							txtELgAmtDonationC.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
						}

						//80G 50% with limit
						i = 0;
						// This category goes to spr80GD with the same layout, and its totals to
						// the D boxes.
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd)) {
							if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan)) {
								foreach (var DoneewithpanJson in ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan) {
									if (ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= spr80GD_Sheet1.RowCount - 1) {
										spr80GD_Sheet1.RowCount += 1;
									}
									spr80GD_Sheet1.Cells[i, 0].Text = DoneewithpanJson.DoneeWithPanName;
									spr80GD_Sheet1.Cells[i, 5].Text = DoneewithpanJson.DoneePAN;
									spr80GD_Sheet1.Cells[i, 6].Text = DoneewithpanJson.ArnNbr;
									spr80GD_Sheet1.Cells[i, 1].Text = DoneewithpanJson.AddressDetail.AddrDetail;
									spr80GD_Sheet1.Cells[i, 2].Text = DoneewithpanJson.AddressDetail.CityOrTownOrDistrict;
									spr80GD_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(DoneewithpanJson.AddressDetail.StateCode);
									spr80GD_Sheet1.Cells[i, 4].Text = Conversions.ToString(DoneewithpanJson.AddressDetail.PinCode);
									spr80GD_Sheet1.Cells[i, 7].Text = Conversions.ToString(DoneewithpanJson.DonationAmtCash);
									spr80GD_Sheet1.Cells[i, 8].Text = Conversions.ToString(DoneewithpanJson.DonationAmtOtherMode);
									spr80GD_Sheet1.Cells[i, 9].Text = Conversions.ToString(DoneewithpanJson.DonationAmt);
									spr80GD_Sheet1.Cells[i, 10].Text = Conversions.ToString(DoneewithpanJson.EligibleDonationAmt);
									i = i + 1;
								}
							}

							txtCashDonationd.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
							txtOthDonationD.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
							txtAmtDonationD.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
							txtELgAmtDonationD.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
						}
						// These overall 80G totals are read from the file, not added up from the
						// four categories.
						txtTotalCashDonat80G.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash);
						txtTotalOthDonat80G.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode);
						txtTotalDonat80G.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.TotalDonationsUs80G);
						txtTotEligibleDonat80G.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G);
					}

					//'80GGA 
					i = 0;
					// Each 80GGA row holds the clause (as a Value), donee name, address, city,
					// state text, PIN and PAN in columns 0 to 6. The cash amount goes to column 7
					// with its date in column 11, followed by other-mode, total and eligible
					// amounts in columns 8 to 10.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80GGA)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev)) {
							foreach (var DonationDtlsSciRsrchRuralDevJson in ITR1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev) {
								if (i >= spr80GGA_Sheet1.RowCount - 1) {
									spr80GGA_Sheet1.RowCount += 1;
								}
								spr80GGA_Sheet1.Cells[i, 0].Value = DonationDtlsSciRsrchRuralDevJson.RelevantClauseUndrDedClaimed;
								spr80GGA_Sheet1.Cells[i, 1].Text = DonationDtlsSciRsrchRuralDevJson.NameOfDonee;
								spr80GGA_Sheet1.Cells[i, 2].Text = DonationDtlsSciRsrchRuralDevJson.AddressDetail.AddrDetail;
								spr80GGA_Sheet1.Cells[i, 3].Text = DonationDtlsSciRsrchRuralDevJson.AddressDetail.CityOrTownOrDistrict;
								spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(DonationDtlsSciRsrchRuralDevJson.AddressDetail.StateCode);
								spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDevJson.AddressDetail.PinCode);
								spr80GGA_Sheet1.Cells[i, 6].Text = DonationDtlsSciRsrchRuralDevJson.DoneePAN;
								spr80GGA_Sheet1.Cells[i, 7].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDevJson.DonationAmtCash);
								// The cash date is formatted to dd/MM/yyyy whenever it is present.
								if (!Information.IsNothing(DonationDtlsSciRsrchRuralDevJson.DonationAmtCashDate)) {
									spr80GGA_Sheet1.Cells[i, 11].Text = Strings.Format(Conversions.ToDate(DonationDtlsSciRsrchRuralDevJson.DonationAmtCashDate), "dd/MM/yyyy");
								}
								spr80GGA_Sheet1.Cells[i, 8].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDevJson.DonationAmtOtherMode);
								spr80GGA_Sheet1.Cells[i, 9].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDevJson.DonationAmt);
								spr80GGA_Sheet1.Cells[i, 10].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDevJson.EligibleDonationAmt);
								i += 1;
							}
						}
						// Each total goes through Conversion.Val before ToString, so the box shows
						// the number as a double would print it.
						txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA));
						txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
						txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA));
						txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA));
					}
					string HealthFlg;
					//'80D
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80D)) {
						// Sec80DSelfFamSrCtznHealth is read without a check whenever Schedule80D
						// exists. For the self/family flag, Y shows Yes, N shows No, and S shows
						// the not-claiming text. The S test is a separate if, but a string can
						// equal only one code, so at most one branch applies.
						HealthFlg = ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag;
						if (Operators.CompareString(HealthFlg, "Y", false) == 0) {
							cboSeniorCitizenFlag.Text = "Yes";
						} else if (Operators.CompareString(HealthFlg, "N", false) == 0) {
							cboSeniorCitizenFlag.Text = "No";
						}

						if (Operators.CompareString(HealthFlg, "S", false) == 0) {
							cboSeniorCitizenFlag.Text = "Not claiming for Self/ Family";
						}

						txtSelfAndFamily.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
						txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
						txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
						txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
						txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
						txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
						txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

						// The parents flag follows the same pattern, with P taking the place of S.
						HealthFlg = ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag;
						if (Operators.CompareString(HealthFlg, "Y", false) == 0) {
							cboParentsSeniorCitizenFlag.Text = "Yes";
						} else if (Operators.CompareString(HealthFlg, "N", false) == 0) {
							cboParentsSeniorCitizenFlag.Text = "No";
						}
						if (Operators.CompareString(HealthFlg, "P", false) == 0) {
							cboParentsSeniorCitizenFlag.Text = "Not claiming for Parents";
						}

						txtParents.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
						txtHlthInsPremParents.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
						txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
						txtParentsSeniorCitizen.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
						txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
						txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
						txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);

						// The eligible 80D deduction is copied from the file, not worked out from
						// the premiums above.
						txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);


						i = 0;
						// Four insurer sheets follow, one per group: 1a self/family, 1b
						// self/family senior citizen, 2a parents and 2b parents senior citizen.
						// Each one checks its details container, then walks that container's
						// Sch80DInsDtls list and writes insurer, policy number and amount with the
						// spare-row growth.
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls)) {
							foreach (var Sch80DInsDtlsJson in ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls) {
								if (i >= spr80DHealthIns1a_Sheet1.RowCount - 1) {
									spr80DHealthIns1a_Sheet1.RowCount += 1;
								}
								spr80DHealthIns1a_Sheet1.Cells[i, 0].Text = Sch80DInsDtlsJson.InsurerName;
								spr80DHealthIns1a_Sheet1.Cells[i, 1].Text = Sch80DInsDtlsJson.PolicyNo;
								spr80DHealthIns1a_Sheet1.Cells[i, 2].Text = Conversions.ToString(Sch80DInsDtlsJson.HealthInsAmt);
								i = i + 1;
							}
						}

						i = 0;
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls)) {
							foreach (var Sch80DInsDtlsJson in ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls) {
								if (i >= spr80DHealthIns1b_Sheet1.RowCount - 1) {
									spr80DHealthIns1b_Sheet1.RowCount += 1;
								}
								spr80DHealthIns1b_Sheet1.Cells[i, 0].Text = Sch80DInsDtlsJson.InsurerName;
								spr80DHealthIns1b_Sheet1.Cells[i, 1].Text = Sch80DInsDtlsJson.PolicyNo;
								spr80DHealthIns1b_Sheet1.Cells[i, 2].Text = Conversions.ToString(Sch80DInsDtlsJson.HealthInsAmt);
								i = i + 1;
							}
						}

						i = 0;
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls)) {
							foreach (var Sch80DInsDtlsJson in ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls) {
								if (i >= spr80DHealthIns2a_Sheet1.RowCount - 1) {
									spr80DHealthIns2a_Sheet1.RowCount += 1;
								}
								spr80DHealthIns2a_Sheet1.Cells[i, 0].Text = Sch80DInsDtlsJson.InsurerName;
								spr80DHealthIns2a_Sheet1.Cells[i, 1].Text = Sch80DInsDtlsJson.PolicyNo;
								spr80DHealthIns2a_Sheet1.Cells[i, 2].Text = Conversions.ToString(Sch80DInsDtlsJson.HealthInsAmt);
								i = i + 1;
							}
						}
						i = 0;
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls)) {
							foreach (var Sch80DInsDtlsJson in ITR1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls) {
								if (i >= spr80DHealthIns2b_Sheet1.RowCount - 1) {
									spr80DHealthIns2b_Sheet1.RowCount += 1;
								}
								spr80DHealthIns2b_Sheet1.Cells[i, 0].Text = Sch80DInsDtlsJson.InsurerName;
								spr80DHealthIns2b_Sheet1.Cells[i, 1].Text = Sch80DInsDtlsJson.PolicyNo;
								spr80DHealthIns2b_Sheet1.Cells[i, 2].Text = Conversions.ToString(Sch80DInsDtlsJson.HealthInsAmt);
								i = i + 1;
							}
						}
					}

					//'80DD
					i = 0;
					// 80DD is a single record, not a list, so it always lands in row 0; with i at
					// 0, the sheet grows only when it has one row or none. The amount is written
					// only when positive, so a zero leaves the cell as before. The nature,
					// dependent type and disability type go in as raw Values.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80DD)) {
						if (i >= spr80DD_Sheet1.RowCount - 1) {
							spr80DD_Sheet1.RowCount += 1;
						}
						spr80DD_Sheet1.Cells[i, 0].Value = ITR1.ITR.ITR1.Schedule80DD.NatureOfDisability;
						if (Conversion.Val(ITR1.ITR.ITR1.Schedule80DD.DeductionAmount) > 0d) {
							spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80DD.DeductionAmount);
						}
						spr80DD_Sheet1.Cells[i, 2].Value = ITR1.ITR.ITR1.Schedule80DD.DependentType;
						spr80DD_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.Schedule80DD.DependentPan;
						spr80DD_Sheet1.Cells[i, 4].Text = ITR1.ITR.ITR1.Schedule80DD.DependentAadhaar;
						spr80DD_Sheet1.Cells[i, 5].Value = ITR1.ITR.ITR1.Schedule80DD.TypeOfDisability;
						spr80DD_Sheet1.Cells[i, 6].Text = ITR1.ITR.ITR1.Schedule80DD.Form10IAAckNum;
						spr80DD_Sheet1.Cells[i, 7].Text = ITR1.ITR.ITR1.Schedule80DD.UDIDNum;
						i = i + 1;
					}

					//80U
					i = 0;
					// 80U uses the same single-record pattern, without the dependent columns.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80U)) {
						if (i >= spr80U_Sheet1.RowCount - 1) {
							spr80U_Sheet1.RowCount += 1;
						}
						spr80U_Sheet1.Cells[i, 0].Value = ITR1.ITR.ITR1.Schedule80U.NatureOfDisability;
						if (Conversion.Val(ITR1.ITR.ITR1.Schedule80U.DeductionAmount) > 0d) {
							spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.Schedule80U.DeductionAmount);
						}
						spr80U_Sheet1.Cells[i, 2].Value = ITR1.ITR.ITR1.Schedule80U.TypeOfDisability;
						spr80U_Sheet1.Cells[i, 3].Text = ITR1.ITR.ITR1.Schedule80U.Form10IAAckNum;
						spr80U_Sheet1.Cells[i, 4].Text = ITR1.ITR.ITR1.Schedule80U.UDIDNum;
						i = i + 1;
					}

					//80GGC 
					i = 0;
					// Each 80GGC row holds the date (only when it parses), then cash, other mode,
					// total, eligible amount, transaction reference and IFSC in columns 1 to 6.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80GGC) && !Information.IsNothing(ITR1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails)) {
						foreach (var Schedule80GGCDetailsJson in ITR1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails) {
							if (i >= spr80GGC_Sheet1.RowCount - 1) {
								spr80GGC_Sheet1.RowCount += 1;
							}
							if (Information.IsDate(Schedule80GGCDetailsJson.DonationDate)) {
								spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Schedule80GGCDetailsJson.DonationDate), "dd/MM/yyyy");
							}
							spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmtCash);
							spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmtOtherMode);
							spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmt);
							spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80GGCDetailsJson.EligibleDonationAmt);
							spr80GGC_Sheet1.Cells[i, 5].Text = Schedule80GGCDetailsJson.TransactionRefNum;
							spr80GGC_Sheet1.Cells[i, 6].Text = Schedule80GGCDetailsJson.IFSCCode;
							i = i + 1;
						}
					}

					// This handler call sits outside the schedule test, so it runs even when the
					// file has no 80GGC data. The 80E, 80EE, 80EEA, 80EEB, 80C and 24B handlers
					// run only when their details exist.
					spr80GGC_Change(null, null);

					//80E
					i = 0;
					// The loan schedules (80E, 80EE, 80EEA, 80EEB and 24B) share one shape. A row
					// whose LoanTknFrom is the empty string is skipped, but i still advances, so
					// that row stays blank and later rows keep their positions. Other rows get
					// lender type, bank, account number, loan date (when it parses), total,
					// outstanding amount and interest in columns 0 to 6.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80E) && !Information.IsNothing(ITR1.ITR.ITR1.Schedule80E.Schedule80EDtls)) {
						foreach (var Schedule80EDtlsJson in ITR1.ITR.ITR1.Schedule80E.Schedule80EDtls) {
							if (i >= sprInt80E_Sheet1.RowCount - 1) {
								sprInt80E_Sheet1.RowCount += 1;
							}
							if (Operators.CompareString(Schedule80EDtlsJson.LoanTknFrom, "", false) != 0) {
								sprInt80E_Sheet1.Cells[i, 0].Value = Schedule80EDtlsJson.LoanTknFrom;
								sprInt80E_Sheet1.Cells[i, 1].Text = Schedule80EDtlsJson.BankOrInstnName;
								sprInt80E_Sheet1.Cells[i, 2].Text = Schedule80EDtlsJson.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(Schedule80EDtlsJson.DateofLoan)) {
									sprInt80E_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(Schedule80EDtlsJson.DateofLoan), "dd/MM/yyyy");
								}
								sprInt80E_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80EDtlsJson.TotalLoanAmt);
								sprInt80E_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule80EDtlsJson.LoanOutstndngAmt);
								sprInt80E_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule80EDtlsJson.Interest80E);
							}
							i = i + 1;
						}
						sprInt80E_Change(null, null);
					}

					//80EE
					i = 0;
					// 80EE uses the loan-row layout on sprInt80EE, with Interest80EE in column 6.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80EE) && !Information.IsNothing(ITR1.ITR.ITR1.Schedule80EE.Schedule80EEDtls)) {
						foreach (var Schedule80EEDtlsJson in ITR1.ITR.ITR1.Schedule80EE.Schedule80EEDtls) {
							if (i >= sprInt80EE_Sheet1.RowCount - 1) {
								sprInt80EE_Sheet1.RowCount += 1;
							}
							if (Operators.CompareString(Schedule80EEDtlsJson.LoanTknFrom, "", false) != 0) {
								sprInt80EE_Sheet1.Cells[i, 0].Value = Schedule80EEDtlsJson.LoanTknFrom;
								sprInt80EE_Sheet1.Cells[i, 1].Text = Schedule80EEDtlsJson.BankOrInstnName;
								sprInt80EE_Sheet1.Cells[i, 2].Text = Schedule80EEDtlsJson.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(Schedule80EEDtlsJson.DateofLoan)) {
									sprInt80EE_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(Schedule80EEDtlsJson.DateofLoan), "dd/MM/yyyy");
								}
								sprInt80EE_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80EEDtlsJson.TotalLoanAmt);
								sprInt80EE_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule80EEDtlsJson.LoanOutstndngAmt);
								sprInt80EE_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule80EEDtlsJson.Interest80EE);
							}
							i = i + 1;
						}
						sprInt80EE_Change(null, null);
					}

					//80EEA
					i = 0;
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80EEA)) {
						// The stamp-duty value is copied whenever Schedule80EEA exists, even
						// without loan details, while the 80EEA handler runs only when the details
						// list is present.
						txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.Schedule80EEA.PropStmpDtyVal));
						if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls)) {
							foreach (var Schedule80EEADtlsJson in ITR1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls) {
								if (i >= sprInt80EEA_Sheet1.RowCount - 1) {
									sprInt80EEA_Sheet1.RowCount += 1;
								}
								if (Operators.CompareString(Schedule80EEADtlsJson.LoanTknFrom, "", false) != 0) {
									sprInt80EEA_Sheet1.Cells[i, 0].Value = Schedule80EEADtlsJson.LoanTknFrom;
									sprInt80EEA_Sheet1.Cells[i, 1].Text = Schedule80EEADtlsJson.BankOrInstnName;
									sprInt80EEA_Sheet1.Cells[i, 2].Text = Schedule80EEADtlsJson.LoanAccNoOfBankOrInstnRefNo;
									if (Information.IsDate(Schedule80EEADtlsJson.DateofLoan)) {
										sprInt80EEA_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(Schedule80EEADtlsJson.DateofLoan), "dd/MM/yyyy");
									}
									sprInt80EEA_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80EEADtlsJson.TotalLoanAmt);
									sprInt80EEA_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule80EEADtlsJson.LoanOutstndngAmt);
									sprInt80EEA_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule80EEADtlsJson.Interest80EEA);
								}
								i = i + 1;
							}
							sprInt80EEA_Change(null, null);
						}
					}

					//80EEB
					i = 0;
					// 80EEB uses the loan-row layout and adds the vehicle registration number in
					// column 7.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80EEB) && !Information.IsNothing(ITR1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls)) {
						foreach (var Schedule80EEBDtlsJson in ITR1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls) {
							if (i >= sprInt80EEB_Sheet1.RowCount - 1) {
								sprInt80EEB_Sheet1.RowCount += 1;
							}
							if (Operators.CompareString(Schedule80EEBDtlsJson.LoanTknFrom, "", false) != 0) {
								sprInt80EEB_Sheet1.Cells[i, 0].Value = Schedule80EEBDtlsJson.LoanTknFrom;
								sprInt80EEB_Sheet1.Cells[i, 1].Text = Schedule80EEBDtlsJson.BankOrInstnName;
								sprInt80EEB_Sheet1.Cells[i, 2].Text = Schedule80EEBDtlsJson.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(Schedule80EEBDtlsJson.DateofLoan)) {
									sprInt80EEB_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(Schedule80EEBDtlsJson.DateofLoan), "dd/MM/yyyy");
								}
								sprInt80EEB_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80EEBDtlsJson.TotalLoanAmt);
								sprInt80EEB_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule80EEBDtlsJson.LoanOutstndngAmt);
								sprInt80EEB_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule80EEBDtlsJson.Interest80EEB);
								sprInt80EEB_Sheet1.Cells[i, 7].Text = Schedule80EEBDtlsJson.VehicleRegNo;
							}
							i = i + 1;
						}
						sprInt80EEB_Change(null, null);
					}

					//80C
					i = 0;
					// Each 80C detail row holds the amount in column 0 and the identification
					// number in column 1.
					if (!Information.IsNothing(ITR1.ITR.ITR1.Schedule80C) && !Information.IsNothing(ITR1.ITR.ITR1.Schedule80C.Schedule80CDtls)) {
						foreach (var Schedule80CDtlsJson in ITR1.ITR.ITR1.Schedule80C.Schedule80CDtls) {
							if (i >= spr80CDetails_Sheet1.RowCount - 1) {
								spr80CDetails_Sheet1.RowCount += 1;
							}
							spr80CDetails_Sheet1.Cells[i, 0].Text = Conversions.ToString(Schedule80CDtlsJson.Amount);
							spr80CDetails_Sheet1.Cells[i, 1].Text = Schedule80CDtlsJson.IdentificationNo;
							i = i + 1;
						}
						spr80CDetails_Change(null, null);
					}

					// Schedule 24b Dtls
					i = 0;
					// Home-loan interest under 24B fills sprHPInterest with the loan-row layout,
					// with InterestUs24B in column 6.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleUs24B) && !Information.IsNothing(ITR1.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls)) {
						foreach (var ScheduleUs24BDtlsJson in ITR1.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls) {
							if (i >= sprHPInterest_Sheet1.RowCount - 1) {
								sprHPInterest_Sheet1.RowCount += 1;
							}
							if (Operators.CompareString(ScheduleUs24BDtlsJson.LoanTknFrom, "", false) != 0) {
								sprHPInterest_Sheet1.Cells[i, 0].Value = ScheduleUs24BDtlsJson.LoanTknFrom;
								sprHPInterest_Sheet1.Cells[i, 1].Text = ScheduleUs24BDtlsJson.BankOrInstnName;
								sprHPInterest_Sheet1.Cells[i, 2].Text = ScheduleUs24BDtlsJson.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(ScheduleUs24BDtlsJson.DateofLoan)) {
									sprHPInterest_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(ScheduleUs24BDtlsJson.DateofLoan), "dd/MM/yyyy");
								}
								sprHPInterest_Sheet1.Cells[i, 4].Text = Conversions.ToString(ScheduleUs24BDtlsJson.TotalLoanAmt);
								sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(ScheduleUs24BDtlsJson.LoanOutstndngAmt);
								sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(ScheduleUs24BDtlsJson.InterestUs24B);
							}
							i = i + 1;
						}
						sprHPInterest_Change(null, null);
					}

					//Schedule HRA
					if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleEA10_13A)) {
						// The HRA sheet has fixed rows, all in column 1, and no rows are added.
						// Row 0 holds Placeofwork as a raw Value. Rows 1 to 8 hold ActlHRARecv,
						// ActlRentPaid, DtlsSalUsSec171, BasicSalary, DearnessAllwnc,
						// ActlRentPaid10Per, Sal40Or50Per and EligbleExmpAllwncUs13A, in that
						// order.
						sprHRACalculation_Sheet1.Cells[0, 1].Value = ITR1.ITR.ITR1.ScheduleEA10_13A.Placeofwork;
						sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv);
						sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid);
						sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171);
						sprHRACalculation_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.BasicSalary);
						sprHRACalculation_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc);
						sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per);
						sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per);
						sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A);
					}

					//LTCG 
					if (!Information.IsNothing(ITR1.ITR.ITR1.LTCG112A)) {
						// The LTCG 112A totals pass through Conversion.Val, like the 80GGA totals.
						txtCGSale.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.LTCG112A.TotSaleCnsdrn));
						txtCGCost.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.LTCG112A.TotCstAcqisn));
						txtLTCG112A.Text = Conversions.ToString(Conversion.Val(ITR1.ITR.ITR1.LTCG112A.LongCap112A));
					}

					//'TDS Sal
					i = 0;
					// Each TDS-on-salary row holds TAN, deductor name, salary chargeable and TDS,
					// with Count-based growth. The total box is filled whenever TDSonSalaries
					// exists, even with no rows.
					if (!Information.IsNothing(ITR1.ITR.ITR1.TDSonSalaries)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.TDSonSalaries.TDSonSalary)) {
							foreach (var TDSonSalaryJson in ITR1.ITR.ITR1.TDSonSalaries.TDSonSalary) {
								if (ITR1.ITR.ITR1.TDSonSalaries.TDSonSalary.Count >= sprTDS16AB_Sheet1.RowCount - 1) {
									sprTDS16AB_Sheet1.RowCount += 1;
								}
								sprTDS16AB_Sheet1.Cells[i, 0].Text = TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.TAN;
								sprTDS16AB_Sheet1.Cells[i, 1].Text = TDSonSalaryJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
								sprTDS16AB_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDSonSalaryJson.IncChrgSal);
								sprTDS16AB_Sheet1.Cells[i, 3].Text = Conversions.ToString(TDSonSalaryJson.TotalTDSSal);
								i = i + 1;
							}
						}

						txtTotTaxDeductedFrmSal.Text = Conversions.ToString(ITR1.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries);
					}


					//'TDs OTh Than Sal
					i = 0;
					if (!Information.IsNothing(ITR1.ITR.ITR1.TDSonOthThanSals)) {
						// Rows are loaded only when the file's total is positive, so a zero total
						// leaves this sheet and both total boxes untouched.
						if (Conversion.Val(ITR1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals) > 0d) {
							Int32 tmpNum = 0;
							foreach (var TDSonOthThanSalJson in ITR1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal) {
								if (ITR1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Count >= sprTDS16A_Sheet1.RowCount - 1) {
									sprTDS16A_Sheet1.RowCount += 1;
								}
								sprTDS16A_Sheet1.Cells[i, 0].Text = TDSonOthThanSalJson.EmployerOrDeductorOrCollectDetl.TAN;
								sprTDS16A_Sheet1.Cells[i, 1].Text = TDSonOthThanSalJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
								sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDSonOthThanSalJson.AmtForTaxDeduct);
								// Year, TDS on the amount paid, amount claimed and section go in
								// as raw Values, so column 4 keeps whatever type the JSON
								// produced.
								sprTDS16A_Sheet1.Cells[i, 3].Value = TDSonOthThanSalJson.DeductedYr;
								sprTDS16A_Sheet1.Cells[i, 4].Value = TDSonOthThanSalJson.TotTDSOnAmtPaid;
								sprTDS16A_Sheet1.Cells[i, 5].Value = TDSonOthThanSalJson.ClaimOutOfTotTDSOnAmtPaid;
								sprTDS16A_Sheet1.Cells[i, 6].Value = TDSonOthThanSalJson.TDSSection;

								// tmpNum adds up column 4 as read back from the cell, rounding the
								// running sum at each step with Math.Round's default to-even rule.
								// For example, 1200.4 followed by 300.3 gives Round(1200.4) =
								// 1200, then Round(1500.3) = 1500.
								tmpNum = (Int32)Math.Round(tmpNum + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 4].Value));
								i = i + 1;
							}

							// txtTotAmtClaimed shows the total stored in the file, while
							// txtTotTaxDctdOthThanSal shows the rounded column 4 sum computed
							// above.
							txtTotAmtClaimed.Text = Conversions.ToString(ITR1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals);
							txtTotTaxDctdOthThanSal.Text = Conversions.ToString(tmpNum);

						}
					}

					//'Schedule TDS3
					i = 0;
					// Each TDS3 row holds tenant PAN, Aadhaar and name, gross receipt, year, TDS
					// deducted, TDS claimed and section (as a Value) in columns 0 to 7.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleTDS3Dtls)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details)) {
							foreach (var Tds3detailsJson in ITR1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details) {
								if (ITR1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Count >= sprTDS26QC_Sheet1.RowCount - 1) {
									sprTDS26QC_Sheet1.RowCount += 1;
								}
								sprTDS26QC_Sheet1.Cells[i, 0].Text = Tds3detailsJson.PANofTenant;
								sprTDS26QC_Sheet1.Cells[i, 1].Text = Tds3detailsJson.AadhaarofTenant;
								sprTDS26QC_Sheet1.Cells[i, 2].Text = Tds3detailsJson.NameOfTenant;
								sprTDS26QC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Tds3detailsJson.GrsRcptToTaxDeduct);
								sprTDS26QC_Sheet1.Cells[i, 4].Text = Tds3detailsJson.DeductedYr;
								sprTDS26QC_Sheet1.Cells[i, 5].Text = Conversions.ToString(Tds3detailsJson.TDSDeducted);
								sprTDS26QC_Sheet1.Cells[i, 6].Text = Conversions.ToString(Tds3detailsJson.TDSClaimed);
								sprTDS26QC_Sheet1.Cells[i, 7].Value = Tds3detailsJson.TDSSection;
								i += 1;
							}
						}

						txtTDS26QC.Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details);
					}

					//'Sch TCS
					i = 0;
					// Each TCS row holds collector TAN and name, amount collected, year, total TCS
					// and the amount claimed this year.
					if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleTCS)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.ScheduleTCS.TCS)) {
							foreach (var TCSJson in ITR1.ITR.ITR1.ScheduleTCS.TCS) {
								if (ITR1.ITR.ITR1.ScheduleTCS.TCS.Count >= sprTCS_Sheet1.RowCount - 1) {
									sprTCS_Sheet1.RowCount += 1;
								}
								sprTCS_Sheet1.Cells[i, 0].Text = TCSJson.EmployerOrDeductorOrCollectDetl.TAN;
								sprTCS_Sheet1.Cells[i, 1].Text = TCSJson.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
								sprTCS_Sheet1.Cells[i, 2].Text = Conversions.ToString(TCSJson.AmtTaxCollected);
								sprTCS_Sheet1.Cells[i, 3].Text = TCSJson.CollectedYr;
								sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCSJson.TotalTCS);
								sprTCS_Sheet1.Cells[i, 5].Text = Conversions.ToString(TCSJson.AmtTCSClaimedThisYear);
								i += 1;
							}
						}

						txtTotalTCS.Text = Conversions.ToString(ITR1.ITR.ITR1.ScheduleTCS.TotalSchTCS);
					}


					//'Tax payments
					i = 0;
					// Each tax-payment row holds the type (only when present), BSR code, deposit
					// date (only when it parses), challan serial number and amount.
					if (!Information.IsNothing(ITR1.ITR.ITR1.TaxPayments)) {
						if (!Information.IsNothing(ITR1.ITR.ITR1.TaxPayments.TaxPayment)) {
							foreach (var TaxpaymentJson in ITR1.ITR.ITR1.TaxPayments.TaxPayment) {
								if (ITR1.ITR.ITR1.TaxPayments.TaxPayment.Count >= sprTxPayment_Sheet1.RowCount - 1) {
									sprTxPayment_Sheet1.RowCount += 1;
								}
								if (!Information.IsNothing(TaxpaymentJson.PaymentType)) {
									sprTxPayment_Sheet1.Cells[i, 0].Text = TaxpaymentJson.PaymentType;
								}
								sprTxPayment_Sheet1.Cells[i, 1].Text = TaxpaymentJson.BSRCode;
								if (Information.IsDate(TaxpaymentJson.DateDep)) {
									sprTxPayment_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxpaymentJson.DateDep), "dd/MM/yyyy");
								}
								sprTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxpaymentJson.SrlNoOfChaln);
								sprTxPayment_Sheet1.Cells[i, 4].Text = Conversions.ToString(TaxpaymentJson.Amt);
								i = i + 1;
							}
						}

						txtTotAdvTxAmt.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxPayments.TotalTaxPayments);
					}

					//'Verification
					txtFullName.Text = ITR1.ITR.ITR1.Verification.Declaration.AssesseeVerName;
					txtFatherName.Text = ITR1.ITR.ITR1.Verification.Declaration.FatherName;
					txtVerificationPAN.Text = ITR1.ITR.ITR1.Verification.Declaration.AssesseeVerPAN;
					txtFormPlace.Text = ITR1.ITR.ITR1.Verification.Place;
					// Verification and its Declaration are read without checks. Capacity S selects
					// the first item and R the second; any other code leaves the selection as it
					// was.
					string CapacityStatus = ITR1.ITR.ITR1.Verification.Capacity;
					if (Operators.CompareString(CapacityStatus, "S", false) == 0) {
						cboCapacity.SelectedIndex = 0;
					} else if (Operators.CompareString(CapacityStatus, "R", false) == 0) {
						cboCapacity.SelectedIndex = 1;
					}

					// The preparer block is optional; when it is absent, its three boxes keep
					// their earlier values.
					if (!Information.IsNothing(ITR1.ITR.ITR1.TaxReturnPreparer)) {
						txtTRPIDNo.Text = ITR1.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP;
						txtNameOfTRP.Text = ITR1.ITR.ITR1.TaxReturnPreparer.NameOfTRP;
						txtTRPAmount.Text = Conversions.ToString(ITR1.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov);
					}

					// Reattaches the handler detached at the start. This line is reached only when
					// every section above completes without an exception.
					cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
				}
			}
	}

}
