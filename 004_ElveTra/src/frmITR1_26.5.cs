/*
 * Imports an ITR-1 return from a JSON file into this form: ImportJSon deserializes the file into
 * an ITR1_26MainJson object graph with Newtonsoft.Json, then walks it section by section, in the
 * order personal data, filing status, income and deductions, house property, Chapter VI-A
 * deductions, tax computation, taxes paid, bank accounts, the deduction schedules, TDS/TCS, tax
 * payments and verification. Scalars go into text boxes and combo boxes; repeating lists go into
 * FarPoint Spread sheets, where one shared row counter is reset before each grid and a grid gets
 * one more row as the counter reaches its last row. cboReturnType's SelectedIndexChanged handler
 * is detached before the fill and attached again at the end. Several sheet Change handlers are
 * invoked directly, with null or synthetic arguments, after their grids are filled.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;


namespace ElveTra
{
	public partial class frmITR1_26 : Form
	{
		/// <summary>
		/// Fills the form from the ITR-1 JSON file at Jsonpath. The whole file is read and
		/// deserialized in one step, and exceptions from reading or parsing propagate to the
		/// caller. Controls are overwritten, not cleared first, so wherever a value is guarded by a
		/// null check, a flag comparison or an IsDate test, a missing value leaves the control with
		/// whatever it held before.
		/// </summary>
		private void ImportJSon(string Jsonpath)
		{
			// Each list in the object graph is walked through one of these enumerators with
			// MoveNext and Current. Changing a list while its walk is in progress would make
			// MoveNext throw InvalidOperationException, so nothing inside the loops touches the
			// lists themselves.
			List<ITR1_26MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>.Enumerator objEnumerator;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>.Enumerator objEnumerator1;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson>.Enumerator objEnumerator2;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson>.Enumerator objEnumerator3;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson>.Enumerator objEnumerator4;
			List<ITR1_26MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>.Enumerator objEnumerator5;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>.Enumerator objEnumerator6;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson>.Enumerator objEnumerator7;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson>.Enumerator objEnumerator8;
			List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>.Enumerator objEnumerator9;
			List<ITR1_26MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>.Enumerator objEnumerator10;
			List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>.Enumerator objEnumerator11;
			List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>.Enumerator objEnumerator12;
			List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>.Enumerator objEnumerator13;
			List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>.Enumerator objEnumerator14;
			List<ITR1_26MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>.Enumerator objEnumerator15;
			List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>.Enumerator objEnumerator16;
			List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>.Enumerator objEnumerator17;
			List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>.Enumerator objEnumerator18;
			List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>.Enumerator objEnumerator19;
			List<ITR1_26MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson>.Enumerator objEnumerator20;
			List<ITR1_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>.Enumerator objEnumerator21;
			List<ITR1_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>.Enumerator objEnumerator22;
			List<ITR1_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>.Enumerator objEnumerator23;
			List<ITR1_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>.Enumerator objEnumerator24;
			List<ITR1_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>.Enumerator objEnumerator25;
			List<ITR1_26MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson>.Enumerator objEnumerator26;
			List<ITR1_26MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson>.Enumerator objEnumerator27;
			List<ITR1_26MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>.Enumerator objEnumerator28;
			List<ITR1_26MainJson.ITRJson.ScheduletcsJSon.TCSJson>.Enumerator objEnumerator29;
			List<ITR1_26MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>.Enumerator objEnumerator30;
			// Single row cursor that is reused across grids. Each section resets it to 0 before
			// writing, so the rows of one grid never depend on how many rows an earlier grid used,
			// except in the house-property loop, where it is deliberately left running across
			// properties.
			int intRow = 0;

			// The instance created here is replaced at once by the deserialized result. With
			// Newtonsoft's default settings, JSON members that have no matching property are
			// ignored, and properties that have no JSON member keep their default (null for
			// objects and strings), which is why most later steps test Information.IsNothing
			// first.
			ITR1_26MainJson objITr1 = new ITR1_26MainJson();
			objITr1 = JsonConvert.DeserializeObject<ITR1_26MainJson>(File.ReadAllText(Jsonpath));

			// If the root has no ITR object, the method changes nothing on the form and shows no
			// message.
			if (objITr1.ITR != null)
			{
				// The handler is unhooked for the duration of the fill and attached again as the
				// last step of this block, so values set on the form while importing do not run
				// cboReturnType_SelectedIndexChanged.
				cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;

				// A file whose ITR node carries no ITR1 section is refused with a message from
				// TPITRMod1.ShowErrorMessage, and no field is filled.
				if (Information.IsNothing(objITr1.ITR.ITR1))
				{
					TPITRMod1.ShowErrorMessage("Please select ITR-1 Json file.");
					return;
				}

				// Personal Information
				if (!Information.IsNothing(objITr1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName))
				{
					txtFirstName.Text = objITr1.ITR.ITR1.PersonalInfo.AssesseeName.FirstName;
				}
				if (!Information.IsNothing(objITr1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName))
				{
					txtMiddleName.Text = objITr1.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName;
				}
				txtLastName.Text = objITr1.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName;
				txtPAN.Text = objITr1.ITR.ITR1.PersonalInfo.PAN;

				// The address parts map one to one onto four address boxes and the city box. State
				// and country codes are turned into display text by TPITRMod1.DecodeState and
				// TPITRMod1.GetCountryName before they are written into the combo boxes' Text.
				txtAddress1.Text = objITr1.ITR.ITR1.PersonalInfo.Address.ResidenceNo;
				txtAddress2.Text = objITr1.ITR.ITR1.PersonalInfo.Address.ResidenceName;
				txtAddress3.Text = objITr1.ITR.ITR1.PersonalInfo.Address.RoadOrStreet;
				txtAddress4.Text = objITr1.ITR.ITR1.PersonalInfo.Address.LocalityOrArea;
				txtCity.Text = objITr1.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict;
				cboState.Text = TPITRMod1.DecodeState(objITr1.ITR.ITR1.PersonalInfo.Address.StateCode);
				cboCountry.Text = TPITRMod1.GetCountryName(objITr1.ITR.ITR1.PersonalInfo.Address.CountryCode);
				txtPIN.Text = Conversions.ToString(objITr1.ITR.ITR1.PersonalInfo.Address.PinCode);
				txtMobileNo1.Text = Conversions.ToString(objITr1.ITR.ITR1.PersonalInfo.Address.MobileNo);
				// Email here, and later the secondary email and the Aadhaar number, pass through
				// TPITRMod1.TrimSpaces before display. The other text fields are copied exactly as
				// read.
				txtEmail.Text = TPITRMod1.TrimSpaces(objITr1.ITR.ITR1.PersonalInfo.Address.EmailAddress);
				txtZipCode.Text = objITr1.ITR.ITR1.PersonalInfo.Address.ZipCode;

				//Corr Address
				cboSecAdd.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objITr1.ITR.ITR1.PersonalInfo.SecondaryAdd, "Y", false) == 0, "Yes", "No"));
				// The secondary-address combo, set just above, shows "Yes" only for an exact,
				// case-sensitive "Y". Operators.CompareString treats null as an empty string, so a
				// missing flag gives "No". The alternate address block is filled whenever the node
				// exists, whatever that flag says. The secondary mobile and email below are read
				// from the primary Address node.
				if (!Information.IsNothing(objITr1.ITR.ITR1.PersonalInfo.AlternateAddress))
				{
					txtSecAddress1.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceNo;
					txtSecAddress2.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceName;
					txtSecAddress3.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.RoadOrStreet;
					txtSecAddress4.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.LocalityOrArea;
					txtCity1.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict;
					cboState1.Text = TPITRMod1.DecodeState(objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.StateCode);
					cboCountry1.Text = TPITRMod1.GetCountryName(objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.CountryCode);
					txtPIN1.Text = Conversions.ToString(objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.PinCode);
					txtZipCode1.Text = objITr1.ITR.ITR1.PersonalInfo.AlternateAddress.ZipCode;
				}
				txtMobileNo2.Text = Conversions.ToString(objITr1.ITR.ITR1.PersonalInfo.Address.MobileNoSec);
				txtEmail1.Text = TPITRMod1.TrimSpaces(objITr1.ITR.ITR1.PersonalInfo.Address.EmailAddressSec);

				// DOB is shown only when Information.IsDate accepts it under the current culture.
				// It is then reformatted as day/month/four-digit year; otherwise the masked box
				// keeps its previous text.
				if (Information.IsDate(objITr1.ITR.ITR1.PersonalInfo.DOB))
				{
					mskDOB.Text = Strings.Format(Conversions.ToDate(objITr1.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy");
				}
				txtAadharNo.Text = TPITRMod1.TrimSpaces(objITr1.ITR.ITR1.PersonalInfo.AadhaarCardNo);
				// The employer category code from the file is turned into the combo's text by
				// clsITRItems.EmployerCategory.
				cboEmployerCategory.Text = clsITRItems.EmployerCategory(objITr1.ITR.ITR1.PersonalInfo.EmployerCategory);
				//'Filing Status
				switch (Conversions.ToInteger(objITr1.ITR.ITR1.FilingStatus.ReturnFileSec))
				{
					// ReturnFileSec codes map onto list positions that do not follow the codes'
					// numeric order: 11→0, 12→1, 13→2, 14→3, 17→4, 18→5, 20→6 and 16→7. Any other
					// number leaves cboReturnCode's selection as it was. A value that
					// Conversions.ToInteger cannot convert throws before the switch is reached.
					case 11:
						cboReturnCode.SelectedIndex = 0;
						break;

					case 12:
						cboReturnCode.SelectedIndex = 1;
						break;

					case 13:
						cboReturnCode.SelectedIndex = 2;
						break;

					case 14:
						cboReturnCode.SelectedIndex = 3;
						break;

					case 17:
						cboReturnCode.SelectedIndex = 4;
						break;

					case 18:
						cboReturnCode.SelectedIndex = 5;
						break;

					case 20:
						cboReturnCode.SelectedIndex = 6;
						break;

					case 16:
						cboReturnCode.SelectedIndex = 7;
						break;
				}
				// The two regime combos are set as a mirrored pair. "Y" (opted out) gives out=Yes
				// and new regime=No, and "N" gives the reverse. Any other value, null included,
				// leaves both combos unchanged.
				if (Operators.CompareString(objITr1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
				{
					cboNewregmOUT.Text = "Yes";
					cboNewTaxRegime.Text = "No";
				}
				else if (Operators.CompareString(objITr1.ITR.ITR1.FilingStatus.OptOutNewTaxRegime, "N", false) == 0)
				{
					cboNewregmOUT.Text = "No";
					cboNewTaxRegime.Text = "Yes";
				}
				// Only an exact "Y" gives "Yes"; null or any other value gives "No". The same
				// holds for the clause (iv) flag further down.
				if (Operators.CompareString(objITr1.ITR.ITR1.FilingStatus.SeventhProvisio139, "Y", false) == 0)
				{
					cboSevenProvo.Text = "Yes";
				}
				else
				{
					cboSevenProvo.Text = "No";
				}
				//Amt For Seventh 139
				switch (objITr1.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg)
				{
					// "Y" sets the combo to Yes and copies the amount. "N" sets No but leaves the
					// amount box with its previous text. Any other value, null included, matches
					// no case and changes neither control. The electricity flag below follows the
					// same pattern with its own amount field.
					case "Y":
						{
							cboTravelExpenses.Text = "Yes";
							txtTravelExpenses.Text = Conversions.ToString(objITr1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii);
							break;
						}

					case "N":
						{
							cboTravelExpenses.Text = "No";
							break;
						}
				}
				switch (objITr1.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg)
				{
					case "Y":
						{
							cboElectric.Text = "Yes";
							txtElectric.Text = Conversions.ToString(objITr1.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii);
							break;
						}

					case "N":
						{
							cboElectric.Text = "No";
							break;
						}
				}
				// The clause (iv) combo reflects the flag only. Its detail rows just after are
				// loaded whenever the list exists, whatever the flag says.
				if (Operators.CompareString(objITr1.ITR.ITR1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
				{
					cboclauseiv7provisio139i.Text = "Yes";
				}
				else
				{
					cboclauseiv7provisio139i.Text = "No";
				}
				if (!Information.IsNothing(objITr1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls))
				{
					// Rows are written from 0 while the sheet keeps one spare row below the last
					// filled one. For example, with RowCount 5, rows 0 to 3 are written without
					// growth; at intRow 4 (≥ 5−1) RowCount becomes 6, row 4 is written, and row 5
					// stays empty. The checked arithmetic throws OverflowException instead of
					// wrapping.
					intRow = 0;
					objEnumerator = objITr1.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.GetEnumerator();
					while (objEnumerator.MoveNext())
					{
						var objclauseiv7000139No = objEnumerator.Current;
						if (intRow >= checked(sprclauseiv7provisio139iType_Sheet1.RowCount - 1))
						{
							SheetView argSheetView = sprclauseiv7provisio139iType_Sheet1;
							argSheetView.RowCount = checked(argSheetView.RowCount + 1);
						}

						// Column 0 takes the nature value as a cell Value, so the cell's own type
						// decides how it is shown. Column 1 takes the amount as text.
						sprclauseiv7provisio139iType_Sheet1.Cells[intRow, 0].Value = objclauseiv7000139No.clauseiv7provisio139iNature;
						sprclauseiv7provisio139iType_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objclauseiv7000139No.clauseiv7provisio139iAmount);
						intRow = checked(intRow + 1);
					}
				}

                // The receipt (acknowledgement) number and the notice number are copied
                // unconditionally. Null values therefore blank these boxes.
                txtAcknowNo.Text = objITr1.ITR.ITR1.FilingStatus.ReceiptNo;
                txtNoticeNumber.Text = objITr1.ITR.ITR1.FilingStatus.NoticeNo;
				if (Information.IsDate(objITr1.ITR.ITR1.FilingStatus.OrigRetFiledDate) && Information.IsDate(objITr1.ITR.ITR1.FilingStatus.OrigRetFiledDate))
                {
                  // The original-return filing date is displayed as day/month/four-digit year. The
                  // two dates below use the same format, and the due date goes into the combo's
                  // Text rather than being picked from its list.
                  txtRetDate.Text = Strings.Format(Conversions.ToDate(objITr1.ITR.ITR1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
                }
				
				if (Information.IsDate(objITr1.ITR.ITR1.FilingStatus.NoticeDateUnderSec))
                {
					mskNoticeDate.Text = Strings.Format(Conversions.ToDate(objITr1.ITR.ITR1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
                }
                
                if (Information.IsDate(objITr1.ITR.ITR1.FilingStatus.ItrFilingDueDate))
				{
					cboITRDueDate.Text = Strings.Format(Conversions.ToDate(objITr1.ITR.ITR1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
                }
                
                // The representative combo shows Yes only for an exact "Y". The representative's
                // details below are filled whenever the AssesseeRep node exists, independently of
                // that flag, and the mobile number and its country code go into separate boxes.
                cboRep.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objITr1.ITR.ITR1.FilingStatus.AsseseeRepFlg, "Y", false) == 0, "Yes", "No"));
				if (!Information.IsNothing(objITr1.ITR.ITR1.FilingStatus.AssesseeRep))
				{
					txtReprName.Text = objITr1.ITR.ITR1.FilingStatus.AssesseeRep.RepName;
					txtReprEmail.Text = objITr1.ITR.ITR1.FilingStatus.AssesseeRep.RepEmailID;
					txtReprMobile.Text = Conversions.ToString(objITr1.ITR.ITR1.FilingStatus.AssesseeRep.RepMobileNo);
					txtRepCode.Text = Conversions.ToString(objITr1.ITR.ITR1.FilingStatus.AssesseeRep.CountryCodeRepMobileNo);
				}
				//Income and Deductions
				txtSal.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.Salary);
				// Salary figures are copied through Conversions.ToString with no null guard on the
				// ITR1_IncomeDeductions node itself.
				txtSalPer.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue);
				txtSalLieu.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary);

				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10))
				{
					// The total exempt allowance is shown whenever the AllwncExemptUs10 node
					// exists. The detail list is read only if it is also present.
					txtSalAllow.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10);
					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls))
					{
						objEnumerator1 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.GetEnumerator();
						while (objEnumerator1.MoveNext())
						{
							var objSal = objEnumerator1.Current;
							if (objITr1.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Count >= checked(sprSalAllowance_Sheet1.RowCount - 1))
							{
								SheetView argSheetView2 = sprSalAllowance_Sheet1;
								argSheetView2.RowCount = checked(argSheetView2.RowCount + 1);
							}

							// Each allowance fills column 0 with its nature (as a Value) and
							// column 2 with its amount. Column 1 is not written by the import.
							sprSalAllowance_Sheet1.Cells[intRow, 0].Value = objSal.SalNatureDesc;
							sprSalAllowance_Sheet1.Cells[intRow, 2].Value = objSal.SalOthAmount;
							intRow = checked(intRow + 1);
						}
					}
				}
				// Net salary, the three section 16 deductions and the resulting income from salary
				// are copied as stored in the file. Nothing is recomputed here.
				txtSalNet.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.NetSalary);
				txtSal16iaDed.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia);
				txtSal16iiDed.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii);
				txtSal16iiiDed.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii);
				txtSalIncome.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal);

				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.PropertyDetails))
				{
					// Three counters kept as short: intRow1 is the property index, which selects
					// the column; intCol is the next co-owner row; and intCol1 is the next tenant
					// row. They are declared once for all properties, so co-owners and tenants of
					// every property are stacked in one grid each, and increments past 32767 throw
					// under checked.
					short intRow1 = 0;
					short intCol = 0;
					short intCol1 = 0;
					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.PropertyDetails))
					{
						objEnumerator2 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.PropertyDetails.GetEnumerator();
						while (objEnumerator2.MoveNext())
						{
							var objPrpDtls = objEnumerator2.Current;

							// Properties are laid out as columns, property n going to column n+1,
							// and column 0 is not written here. When intRow1 reaches
							// ColumnCount−1, HPAdvanceNext is called before the writes to column
							// intRow1+1.
							if (intRow1 >= checked(sprHouseProperty_Sheet1.ColumnCount - 1))
							{
								HPAdvanceNext();
							}
							// Every field has a fixed row number in this sheet. Address rows are 0
							// to 3, country and ZIP are placed in rows 20 and 21, and owner
							// details in rows 22 and 23, after the income rows 9 to 19.
							sprHouseProperty_Sheet1.Cells[0, checked(intRow1 + 1)].Text = objPrpDtls.AddressDetailWithZipCode.AddrDetail;
							sprHouseProperty_Sheet1.Cells[1, checked(intRow1 + 1)].Text = objPrpDtls.AddressDetailWithZipCode.CityOrTownOrDistrict;
							sprHouseProperty_Sheet1.Cells[2, checked(intRow1 + 1)].Text = TPITRMod1.DecodeState(objPrpDtls.AddressDetailWithZipCode.StateCode);
							sprHouseProperty_Sheet1.Cells[20, checked(intRow1 + 1)].Text = TPITRMod1.GetCountryName(objPrpDtls.AddressDetailWithZipCode.CountryCode);
							sprHouseProperty_Sheet1.Cells[3, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.AddressDetailWithZipCode.PinCode);
							sprHouseProperty_Sheet1.Cells[21, checked(intRow1 + 1)].Text = objPrpDtls.AddressDetailWithZipCode.ZipCode;

							sprHouseProperty_Sheet1.Cells[22, checked(intRow1 + 1)].Value = objPrpDtls.PropertyOwner;
							sprHouseProperty_Sheet1.Cells[23, checked(intRow1 + 1)].Value = objPrpDtls.PropertyOwnerOther;


							// The co-owned check compares against the full word "YES",
							// case-sensitively, unlike the single-letter flags elsewhere. Any
							// other value, null included, stores false in row 4.
							if (Operators.CompareString(objPrpDtls.PropCoOwnedFlg, "YES", false) == 0)
							{
								sprHouseProperty_Sheet1.Cells[4, checked(intRow1 + 1)].Value = true;
							}
							else
							{
								sprHouseProperty_Sheet1.Cells[4, checked(intRow1 + 1)].Value = false;
							}

							//Share-In Property
							sprHouseProperty_Sheet1.Cells[5, checked(intRow1 + 1)].Value = Conversion.Val(objPrpDtls.AsseseeShareProperty) / 100;
							// The share written into row 5 just above is Conversion.Val of the
							// percentage divided by 100, so "50" becomes 0.5 and a missing or
							// non-numeric share becomes 0.
							if (!Information.IsNothing(objPrpDtls.CoOwners))
							{
								objEnumerator3 = objPrpDtls.CoOwners.GetEnumerator();
								while (objEnumerator3.MoveNext())
								{
									var objCoOwnerDtls = objEnumerator3.Current;

									// Column 0 ties each co-owner to a property by its 1-based
									// number, e.g. the co-owners of the second property get "2".
									// intCol is not reset between properties, so the rows for
									// later properties follow those of earlier ones.
									if (intCol >= checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1))
									{
										SheetView argSheetView4 = sprITR2CoOwnerProp_Sheet1;
										argSheetView4.RowCount = checked(argSheetView4.RowCount + 1);
									}
									sprITR2CoOwnerProp_Sheet1.Cells[intCol, 0].Text = Conversions.ToString(checked(intRow1 + 1));
									sprITR2CoOwnerProp_Sheet1.Cells[intCol, 1].Text = objCoOwnerDtls.NameCoOwner;
									sprITR2CoOwnerProp_Sheet1.Cells[intCol, 2].Text = objCoOwnerDtls.PAN_CoOwner;
									sprITR2CoOwnerProp_Sheet1.Cells[intCol, 3].Text = objCoOwnerDtls.Aadhaar_CoOwner;
									sprITR2CoOwnerProp_Sheet1.Cells[intCol, 4].Text = Conversions.ToString(objCoOwnerDtls.PercentShareProperty);
									intCol = checked((short)(intCol + 1));
								}
							}

							//HP Let Out
							if (Operators.CompareString(objPrpDtls.ifLetOut, "L", false) == 0)
							{
								// Let-out codes L, S and D become "Let Out", "Self-Occupied" and
								// "Deemed let out" in row 6. Any other code leaves row 6 unchanged
								// for that column.
								sprHouseProperty_Sheet1.Cells[6, checked(intRow1 + 1)].Text = "Let Out";
							}
							else if (Operators.CompareString(objPrpDtls.ifLetOut, "S", false) == 0)
							{
								sprHouseProperty_Sheet1.Cells[6, checked(intRow1 + 1)].Text = "Self-Occupied";
							}
							else if (Operators.CompareString(objPrpDtls.ifLetOut, "D", false) == 0)
							{
								sprHouseProperty_Sheet1.Cells[6, checked(intRow1 + 1)].Text = "Deemed let out";
							}

							//Tenant Details
							if (!Information.IsNothing(objPrpDtls.TenantDetails))
							{
								objEnumerator4 = objPrpDtls.TenantDetails.GetEnumerator();
								while (objEnumerator4.MoveNext())
								{
									var objTenDtls = objEnumerator4.Current;
									// Tenant rows follow the same pattern as co-owners: a shared
									// counter across properties, a 1-based property number in
									// column 0, then the tenant's name, PAN, Aadhaar and PAN/TAN.
									if (intCol1 >= checked(sprTenantDetails_Sheet1.RowCount - 1))
									{
										SheetView argSheetView6 = sprTenantDetails_Sheet1;
										argSheetView6.RowCount = checked(argSheetView6.RowCount + 1);
									}

									sprTenantDetails_Sheet1.Cells[intCol1, 0].Text = Conversions.ToString(checked((short)(intRow1 + 1)));
									sprTenantDetails_Sheet1.Cells[intCol1, 1].Text = objTenDtls.NameofTenant;
									sprTenantDetails_Sheet1.Cells[intCol1, 2].Text = objTenDtls.PANofTenant;
									sprTenantDetails_Sheet1.Cells[intCol1, 3].Text = objTenDtls.AadhaarofTenant;
									sprTenantDetails_Sheet1.Cells[intCol1, 4].Text = objTenDtls.PANTANofTenant;

									intCol1 = checked((short)(intCol1 + 1));
								}
							}

							//HP Details
							if (!Information.IsNothing(objPrpDtls.Rentdetails))
							{
								// Rent details fill rows 9 to 19 of the property's column in the
								// order the file lists them, from annual letable value down to
								// income from the property. None of these figures is recomputed
								// here.
								sprHouseProperty_Sheet1.Cells[9, checked(intRow1 + 1)].Value = objPrpDtls.Rentdetails.AnnualLetableValue;
								sprHouseProperty_Sheet1.Cells[10, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.RentNotRealized);
								sprHouseProperty_Sheet1.Cells[11, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.LocalTaxes);
								sprHouseProperty_Sheet1.Cells[12, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.TotalUnrealizedAndTax);
								sprHouseProperty_Sheet1.Cells[13, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.BalanceALV);
								sprHouseProperty_Sheet1.Cells[14, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.AnnualOfPropOwned);
								sprHouseProperty_Sheet1.Cells[15, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.ThirtyPercentOfBalance);
								sprHouseProperty_Sheet1.Cells[16, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.IntOnBorwCap);
								sprHouseProperty_Sheet1.Cells[17, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.TotalDeduct);
								sprHouseProperty_Sheet1.Cells[18, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.ArrearsUnrealizedRentRcvd);
								sprHouseProperty_Sheet1.Cells[19, checked(intRow1 + 1)].Text = Conversions.ToString(objPrpDtls.Rentdetails.IncomeOfHP);

								//HP Interest
								if (!Information.IsNothing(objPrpDtls.Rentdetails.Section24B))
								{
									if (!Information.IsNothing(objPrpDtls.Rentdetails.Section24B.Section24BDtls))
									{
										objEnumerator5 = objPrpDtls.Rentdetails.Section24B.Section24BDtls.GetEnumerator();
										while (objEnumerator5.MoveNext())
										{
											var objHPInt = objEnumerator5.Current;
											// Loan rows use intRow, which is reset only once
											// before the property loop. Loans of all properties
											// therefore run on in a single grid, and column 0
											// carries the 1-based property number that links each
											// loan back to its column.
											if (intRow >= checked(sprHPInterest_Sheet1.RowCount - 1))
											{
												SheetView argSheetView8 = sprHPInterest_Sheet1;
												argSheetView8.RowCount = checked(argSheetView8.RowCount + 1);
											}
											sprHPInterest_Sheet1.Cells[intRow, 0].Text = Conversions.ToString(checked(intRow1 + 1));
											sprHPInterest_Sheet1.Cells[intRow, 1].Value = objHPInt.LoanTknFrom;
											sprHPInterest_Sheet1.Cells[intRow, 2].Text = objHPInt.BankOrInstnName;
											sprHPInterest_Sheet1.Cells[intRow, 3].Text = objHPInt.LoanAccNoOfBankOrInstnRefNo;
											// The loan date is shown only when IsDate accepts it.
											// Otherwise column 4 keeps its previous content.
											if (Information.IsDate(objHPInt.DateofLoan))
											{
												sprHPInterest_Sheet1.Cells[intRow, 4].Text = Strings.Format(Conversions.ToDate(objHPInt.DateofLoan), "dd/MM/yyyy");
											}
											sprHPInterest_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objHPInt.TotalLoanAmt);
											sprHPInterest_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objHPInt.LoanOutstndngAmt);
											sprHPInterest_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objHPInt.InterestUs24B);

											intRow = checked(intRow + 1);
										}

										// The interest sheet's Change handler is invoked directly
										// with null sender and arguments. This happens once for
										// every property that has a loan list, right after that
										// list is written.
										sprHPInterest_Change(null, null);
									}
								}
							}
							// Advances to the next property column. The short counter is checked,
							// so it throws rather than wrapping.
							intRow1 = checked((short)(intRow1 + 1));
						}
					}
					// The total house-property income box is set only when the file has a
					// PropertyDetails list.
					txtHousePropIncome.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeChargeableUnHP);
				}
				// Runs on every import that passes the ITR1 check, even when the file has no
				// properties. It passes a new object as sender and ChangeEventArgs for row 0,
				// column 1 of a new SpreadView over sprHouseProperty.
				sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));

				//Income from other src
				txtOtherIncome.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc);
				// The other-sources grid restarts at row 0 and is filled only when both the
				// OthersInc node and its detail list exist.
				intRow = 0;
				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc) && !Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc))
				{
					objEnumerator6 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.GetEnumerator();
					while (objEnumerator6.MoveNext())
					{
						var objOS = objEnumerator6.Current;

						if (intRow >= checked(sprOS_Sheet1.RowCount - 1))
						{
							SheetView argSheetView10 = sprOS_Sheet1;
							argSheetView10.RowCount = checked(argSheetView10.RowCount + 1);
						}

						sprOS_Sheet1.Cells[intRow, 0].Value = objOS.OthSrcNatureDesc;
						sprOS_Sheet1.Cells[intRow, 1].Text = objOS.OthSrcOthNatOfInc;
						sprOS_Sheet1.Cells[intRow, 2].Value = objOS.OthSrcOthAmount;

						// For dividend entries ("DIV", compared case-sensitively), the five
						// accrual-period amounts go into row 0, columns 1 to 5, of sprOSAccruDtls.
						// Every DIV entry writes the same cells, so the last one in the list is
						// what remains.
						if (Operators.CompareString(objOS.OthSrcNatureDesc, "DIV", false) == 0)
						{
							sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(objOS.DividendInc.DateRange.Upto15Of6);
							sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(objOS.DividendInc.DateRange.Upto15Of9);
							sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(objOS.DividendInc.DateRange.Up16Of9To15Of12);
							sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(objOS.DividendInc.DateRange.Up16Of12To15Of3);
							sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(objOS.DividendInc.DateRange.Up16Of3To31Of3);
						}
						intRow = checked(intRow + 1);
					}
				}
				// The section 57(iia) deduction and the two gross total income figures are copied
				// as stored.
				txtDed57iia.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia);

				txtGrossTotalIncome.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome);
				txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A);

				intRow = 0;
				// The deduction grid is fixed at 20 rows, which equals the number of sections
				// checked below. A section gets a row only when Conversion.Val of its claimed
				// amount is above 0, and rows are packed in the fixed order of the checks.
				sprDeduction_Sheet1.RowCount = 20;
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C) > 0)
				{
					// Column 0 holds the section label, column 1 the amount from
					// UsrDeductUndChapVIA and column 2 the amount from DeductUndChapVIA. For
					// example, with 80C at 150000, 80CCC at 0 and 80CCDEmployeeOrSE at 50000, row
					// 0 is 80C and row 1 is 80CCDEmployeeOrSE.
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80C";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80CCC";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80CCDEmployeeOrSE";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80CCD1B";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B);
					intRow = checked(intRow + 1);
				}

				// PRAN numbers use their own counter, intRow2. Their loop sits between two
				// deduction sections but does not move intRow, so it leaves the packing of the
				// deduction rows unchanged.
				short intRow2 = 0;

				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANDtls))
				{
					objEnumerator7 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANDtls.GetEnumerator();
					while (objEnumerator7.MoveNext())
					{
						var objPRAN = objEnumerator7.Current;
						// PRAN numbers go into column 0 of consecutive rows from 0. This sheet's
						// row count is not adjusted here.
						sprPRANNo_Sheet1.Cells[intRow2, 0].Text = objPRAN.PRANNum;
						intRow2 = checked((short)(intRow2 + 1));
					}
				}
				// The employer's 80CCD contribution follows the other 80CCD entries in the same
				// packed sequence, whatever position the PRAN loop has.
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80CCDEmployer";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80D";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD) > 0)
				{
					// For 80DD, and for 80DDB below, TPITRMod1.Set80ComboCellTypeText is called
					// once the amounts are written. It receives the section code, the current row
					// narrowed to short, and the sheet through a local variable passed by ref, so
					// a reassignment by the callee would change only that local.
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80DD";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD);
					{ var sprDeduction_Sheet1Ref = sprDeduction_Sheet1; TPITRMod1.Set80ComboCellTypeText("80DD", checked((short)intRow), ref sprDeduction_Sheet1Ref); }
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80DDB";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB);
					// 80DDB also writes the disease name into column 4 as a Value before the
					// cell-type call, then writes the user-type text into column 3, produced from
					// the file's code by TPITRMod1.get80DDBUserTypeText.
					sprDeduction_Sheet1.Cells[intRow, 4].Value = objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB;
					{ var sprDeduction_Sheet1Ref = sprDeduction_Sheet1; TPITRMod1.Set80ComboCellTypeText("80DDB", checked((short)intRow), ref sprDeduction_Sheet1Ref); }
					sprDeduction_Sheet1.Cells[intRow, 3].Text = TPITRMod1.get80DDBUserTypeText(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80E";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80EE";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80EEA";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80EEB";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80G";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80GG";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG);
					// 80GG additionally puts the Form 10BA acknowledgement number into column 3 of
					// its row.
					sprDeduction_Sheet1.Cells[intRow, 3].Text = objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum;
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80GGA";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80GGC";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80U";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80TTA";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA);
					intRow = checked(intRow + 1);
				}
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80TTB";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB);
					intRow = checked(intRow + 1);
				}
				// The 80CCH row is labelled "80CCH" but takes its amounts from the AnyOthSec80CCH
				// fields.
				if (Conversion.Val(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0)
				{
					sprDeduction_Sheet1.Cells[intRow, 0].Text = "80CCH";
					sprDeduction_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH);
					sprDeduction_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH);
					intRow = checked(intRow + 1);
				}
				//80CCC Pension fund
				intRow = 0;
				// Pension-fund contributions restart at row 0. Columns 0 and 1 take the
				// identifier's type and name.
				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PensionContribution80CCC))
				{
					objEnumerator8 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PensionContribution80CCC.GetEnumerator();
					while (objEnumerator8.MoveNext())
					{
						var objPenContT = objEnumerator8.Current;
						if (objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PensionContribution80CCC.Count >= checked(spr80cccPensionfund_Sheet1.RowCount - 1))
						{
							SheetView argSheetView12 = spr80cccPensionfund_Sheet1;
							argSheetView12.RowCount = checked(argSheetView12.RowCount + 1);
						}

						spr80cccPensionfund_Sheet1.Cells[intRow, 0].Text = objPenContT.TypeofIdentifier;
						spr80cccPensionfund_Sheet1.Cells[intRow, 1].Text = objPenContT.NameofIdentifier;
						// The amount is passed through Conversion.Val and back to text, so
						// "1500.00" is shown as "1500" and a missing amount as "0".
						spr80cccPensionfund_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(objPenContT.Amount));
						intRow = checked(intRow + 1);
					}
				}
				// Invoked after every import, with null arguments, whether or not the file has
				// pension-fund entries.
				spr80cccPensionfund_Change(null, null);

				// The claimed and the allowed Chapter VI-A totals go into separate boxes, matching
				// columns 1 and 2 of the deduction grid.
				txtDeduction.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions);
				txtTotalDeduction.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions);

				//'Exemption Under section 10
				intRow = 0;
				// Exempt income rows are filled only when both the node and its detail list exist.
				if (!Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10) && !Information.IsNothing(objITr1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls))
				{
					objEnumerator9 = objITr1.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.GetEnumerator();
					while (objEnumerator9.MoveNext())
					{
						var objExDed = objEnumerator9.Current;
						if (intRow >= checked(sprExemptIncome_Sheet1.RowCount - 1))
						{
							SheetView argSheetView14 = sprExemptIncome_Sheet1;
							argSheetView14.RowCount = checked(argSheetView14.RowCount + 1);
						}

						// Category and subcategory are written as cell Values, so the cells' own
						// types decide how they are shown. The amount and description follow in
						// columns 2 and 3.
						sprExemptIncome_Sheet1.Cells[intRow, 0].Value = objExDed.Category;
						sprExemptIncome_Sheet1.Cells[intRow, 1].Value = objExDed.SubCategory;
						sprExemptIncome_Sheet1.Cells[intRow, 2].Value = objExDed.OthAmount;
						sprExemptIncome_Sheet1.Cells[intRow, 3].Value = objExDed.Description;

						intRow = checked(intRow + 1);
					}
				}

				// The exempt-income Change handler is invoked with null arguments on every import,
				// filled grid or not.
				sprExemptIncome_Change(null, null);

				//Tax Computation Information
				txtTaxPayableIncome.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable);
				// Tax computation figures are copied as stored in the file, from tax payable
				// through rebate, cess and relief to net liability. None are recomputed here.
				txt87A.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.Rebate87A);
				txtTaxPayableAfterRebate.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate);
				txtEducationCess.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.EducationCess);
				txtTaxPlusSCEduCess.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability);
				txtRelief89.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.Section89);
				txtBalanceTaxPayable.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability);

				txtTotIntrstPayable.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay);
				// Interest and fee amounts come from the nested IntrstPay node. Its total and the
				// tax-plus-interest sum come from the parent node.
				txtInterest234A.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A);
				txtInterest234B.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B);
				txtInterest234C.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C);
				txtInterest234F.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F);
				txtInterest234I.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.IntrstPay.FeeFurnish234I);
				//Tax and Intrst
				txtTotTxplsIntrst.Text = Conversions.ToString(objITr1.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay);
				//'Refund and Payment Information
				txtAdvTaxPaid.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax);
				// Taxes paid are copied by category, along with the file's own total.
				txtTDSPaid.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPaid.TaxesPaid.TDS);
				txtTCSPaid.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPaid.TaxesPaid.TCS);
				txtSATaxPaid.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax);
				txtTotalTaxPaid.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid);
				objITr1.ITR.ITR1.TaxPaid.BalTaxPayable = Conversions.ToLong(txtTaxPayable.Text);

				// The refund due is copied as stored.
				txtRefund.Text = Conversions.ToString(objITr1.ITR.ITR1.Refund.RefundDue);
				//'Bank Refund details
				intRow = 0;
				// Each additional bank account becomes one row: IFSC, bank name, account number,
				// account type (as a cell Value) and the refund flag.
				foreach (var objBank in objITr1.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails)
				{
					if (intRow >= checked(sprSchBA_Sheet1.RowCount - 1))
					{
						SheetView argSheetView16 = sprSchBA_Sheet1;
						argSheetView16.RowCount = checked(argSheetView16.RowCount + 1);
					}
					sprSchBA_Sheet1.Cells[intRow, 0].Text = objBank.IFSCCode;
					sprSchBA_Sheet1.Cells[intRow, 1].Text = objBank.BankName;
					sprSchBA_Sheet1.Cells[intRow, 2].Text = objBank.BankAccountNo;
					sprSchBA_Sheet1.Cells[intRow, 3].Value = objBank.AccountType;
					// UseForRefund is compared with the exact strings "true" and "false",
					// case-sensitively. Any other value leaves column 4 unchanged.
					if (Operators.CompareString(objBank.UseForRefund, "true", false) == 0)
					{
						sprSchBA_Sheet1.Cells[intRow, 4].Text = "Yes";
					}
					else if (Operators.CompareString(objBank.UseForRefund, "false", false) == 0)
					{
						sprSchBA_Sheet1.Cells[intRow, 4].Text = "No";
					}

					intRow = checked(intRow + 1);
				}
				//'Schedule 80G
				intRow = 0;
				// Schedule 80G has four donation categories, each loaded into its own sheet
				// (spr80GA to spr80GD) with the same column layout, and each restarting at row 0.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don100Percent))
					{
						if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan))
						{
							objEnumerator11 = objITr1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.GetEnumerator();
							while (objEnumerator11.MoveNext())
							{
								var objItem = objEnumerator11.Current;
								if (objITr1.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Count >= checked(spr80GA_Sheet1.RowCount - 1))
								{
									SheetView argSheetView18 = spr80GA_Sheet1;
									argSheetView18.RowCount = checked(argSheetView18.RowCount + 1);
								}
								// Column layout shared by the four 80G sheets: 0 name, 1 to 4
								// address, city, state and PIN, 5 PAN, 6 ARN, 7 cash amount, 8
								// other-mode amount, 9 total, 10 eligible amount, 11 transaction
								// reference, 12 IFSC.
								spr80GA_Sheet1.Cells[intRow, 0].Text = objItem.DoneeWithPanName;
								spr80GA_Sheet1.Cells[intRow, 5].Text = objItem.DoneePAN;
								spr80GA_Sheet1.Cells[intRow, 6].Text = objItem.ArnNbr;
								spr80GA_Sheet1.Cells[intRow, 1].Text = objItem.AddressDetail.AddrDetail;
								spr80GA_Sheet1.Cells[intRow, 2].Text = objItem.AddressDetail.CityOrTownOrDistrict;
								spr80GA_Sheet1.Cells[intRow, 3].Text = TPITRMod1.DecodeState(objItem.AddressDetail.StateCode);
								spr80GA_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.AddressDetail.PinCode);
								spr80GA_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objItem.DonationAmtCash);
								spr80GA_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
								spr80GA_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(objItem.DonationAmt);
								spr80GA_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(objItem.EligibleDonationAmt);
								spr80GA_Sheet1.Cells[intRow, 11].Text = objItem.TransactionRefNum;
								spr80GA_Sheet1.Cells[intRow, 12].Text = objItem.IFSCCode;

								intRow = checked(intRow + 1);
							}
						}
						// Category totals are shown whenever the category node exists, even if it
						// has no donee list.
						txtCashDonationA.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash);
						txtOthDonationA.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
						txtAmtDonationA.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent);
						txtELgAmtDonationA.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent);
					}

					// The second category, with its own sheet and totals. It is filled only when
					// its node exists.
					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd))
					{
						if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
						{
							objEnumerator12 = objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.GetEnumerator();
							while (objEnumerator12.MoveNext())
							{
								var objItem = objEnumerator12.Current;
								if (objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= checked(spr80GB_Sheet1.RowCount - 1))
								{
									SheetView argSheetView20 = spr80GB_Sheet1;
									argSheetView20.RowCount = checked(argSheetView20.RowCount + 1);
								}
								spr80GB_Sheet1.Cells[intRow, 0].Text = objItem.DoneeWithPanName;
								spr80GB_Sheet1.Cells[intRow, 5].Text = objItem.DoneePAN;
								spr80GB_Sheet1.Cells[intRow, 6].Text = objItem.ArnNbr;
								spr80GB_Sheet1.Cells[intRow, 1].Text = objItem.AddressDetail.AddrDetail;
								spr80GB_Sheet1.Cells[intRow, 2].Text = objItem.AddressDetail.CityOrTownOrDistrict;
								spr80GB_Sheet1.Cells[intRow, 3].Text = TPITRMod1.DecodeState(objItem.AddressDetail.StateCode);
								spr80GB_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.AddressDetail.PinCode);
								spr80GB_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objItem.DonationAmtCash);
								spr80GB_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
								spr80GB_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(objItem.DonationAmt);
								spr80GB_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(objItem.EligibleDonationAmt);
								spr80GB_Sheet1.Cells[intRow, 11].Text = objItem.TransactionRefNum;
								spr80GB_Sheet1.Cells[intRow, 12].Text = objItem.IFSCCode;

								intRow = checked(intRow + 1);
							}
						}
						txtCashDonationB.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
						txtOthDonationB.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
						txtAmtDonationB.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
						txtELgAmtDonationB.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
					}

					// Third category, same pattern as above.
					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd))
					{
						if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
						{
							objEnumerator13 = objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.GetEnumerator();
							while (objEnumerator13.MoveNext())
							{
								var objItem = objEnumerator13.Current;
								if (objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= checked(spr80GC_Sheet1.RowCount - 1))
								{
									SheetView argSheetView22 = spr80GC_Sheet1;
									argSheetView22.RowCount = checked(argSheetView22.RowCount + 1);
								}
								spr80GC_Sheet1.Cells[intRow, 0].Text = objItem.DoneeWithPanName;
								spr80GC_Sheet1.Cells[intRow, 5].Text = objItem.DoneePAN;
								spr80GC_Sheet1.Cells[intRow, 6].Text = objItem.ArnNbr;
								spr80GC_Sheet1.Cells[intRow, 1].Text = objItem.AddressDetail.AddrDetail;
								spr80GC_Sheet1.Cells[intRow, 2].Text = objItem.AddressDetail.CityOrTownOrDistrict;
								spr80GC_Sheet1.Cells[intRow, 3].Text = TPITRMod1.DecodeState(objItem.AddressDetail.StateCode);
								spr80GC_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.AddressDetail.PinCode);
								spr80GC_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objItem.DonationAmtCash);
								spr80GC_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
								spr80GC_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(objItem.DonationAmt);
								spr80GC_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(objItem.EligibleDonationAmt);
								spr80GC_Sheet1.Cells[intRow, 11].Text = objItem.TransactionRefNum;
								spr80GC_Sheet1.Cells[intRow, 12].Text = objItem.IFSCCode;

								intRow = checked(intRow + 1);
							}
						}
						txtCashDonationC.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
						txtOthDonationC.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
						txtAmtDonationC.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
						txtELgAmtDonationC.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
					}

					// Fourth category, same pattern as above.
					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd))
					{
						if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
						{
							objEnumerator14 = objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.GetEnumerator();
							while (objEnumerator14.MoveNext())
							{
								var objItem = objEnumerator14.Current;
								if (objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= checked(spr80GD_Sheet1.RowCount - 1))
								{
									SheetView argSheetView24 = spr80GD_Sheet1;
									argSheetView24.RowCount = checked(argSheetView24.RowCount + 1);
								}
								spr80GD_Sheet1.Cells[intRow, 0].Text = objItem.DoneeWithPanName;
								spr80GD_Sheet1.Cells[intRow, 5].Text = objItem.DoneePAN;
								spr80GD_Sheet1.Cells[intRow, 6].Text = objItem.ArnNbr;
								spr80GD_Sheet1.Cells[intRow, 1].Text = objItem.AddressDetail.AddrDetail;
								spr80GD_Sheet1.Cells[intRow, 2].Text = objItem.AddressDetail.CityOrTownOrDistrict;
								spr80GD_Sheet1.Cells[intRow, 3].Text = TPITRMod1.DecodeState(objItem.AddressDetail.StateCode);
								spr80GD_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.AddressDetail.PinCode);
								spr80GD_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objItem.DonationAmtCash);
								spr80GD_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
								spr80GD_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(objItem.DonationAmt);
								spr80GD_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(objItem.EligibleDonationAmt);
								spr80GD_Sheet1.Cells[intRow, 11].Text = objItem.TransactionRefNum;
								spr80GD_Sheet1.Cells[intRow, 12].Text = objItem.IFSCCode;

								intRow = checked(intRow + 1);
							}
						}
						txtCashDonationd.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
						txtOthDonationD.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
						txtAmtDonationD.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
						txtELgAmtDonationD.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
					}

					// The overall 80G totals are set only when Schedule80G is present. Otherwise
					// these boxes keep their previous text.
					txtTotalCashDonat80G.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash);
					txtTotalOthDonat80G.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode);
					txtTotalDonat80G.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.TotalDonationsUs80G);
					txtTotEligibleDonat80G.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G);
				}

				intRow = 0;
				// 80GGA donations restart at row 0. The clause claimed goes into column 0 as a
				// Value, followed by donee name, address, PAN and amounts.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80GGA))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
					{
						objEnumerator15 = objITr1.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.GetEnumerator();
						while (objEnumerator15.MoveNext())
						{
							var objItem = objEnumerator15.Current;
							if (intRow >= checked(spr80GGA_Sheet1.RowCount - 1))
							{
								SheetView argSheetView26 = spr80GGA_Sheet1;
								argSheetView26.RowCount = checked(argSheetView26.RowCount + 1);
							}

							spr80GGA_Sheet1.Cells[intRow, 0].Value = objItem.RelevantClauseUndrDedClaimed;
							spr80GGA_Sheet1.Cells[intRow, 1].Text = objItem.NameOfDonee;
							spr80GGA_Sheet1.Cells[intRow, 2].Text = objItem.AddressDetail.AddrDetail;
							spr80GGA_Sheet1.Cells[intRow, 3].Text = objItem.AddressDetail.CityOrTownOrDistrict;
							spr80GGA_Sheet1.Cells[intRow, 4].Text = TPITRMod1.DecodeState(objItem.AddressDetail.StateCode);
							spr80GGA_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.AddressDetail.PinCode);
							spr80GGA_Sheet1.Cells[intRow, 6].Text = objItem.DoneePAN;
							spr80GGA_Sheet1.Cells[intRow, 7].Text = Conversions.ToString(objItem.DonationAmtCash);
							// The cash-donation date goes into column 11, after the amount
							// columns. It is written whenever it is not null.
							if (!Information.IsNothing(objItem.DonationAmtCashDate))
							{
								spr80GGA_Sheet1.Cells[intRow, 11].Text = Strings.Format(Conversions.ToDate(objItem.DonationAmtCashDate), "dd/MM/yyyy");
							}
							spr80GGA_Sheet1.Cells[intRow, 8].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
							spr80GGA_Sheet1.Cells[intRow, 9].Text = Conversions.ToString(objItem.DonationAmt);
							spr80GGA_Sheet1.Cells[intRow, 10].Text = Conversions.ToString(objItem.EligibleDonationAmt);

							intRow = checked(intRow + 1);
						}
					}
					// The totals pass through Conversion.Val, so a missing total is shown as "0"
					// instead of a blank box.
					txt80GGACash.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA));
					txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
					txt80GGADonation.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA));
					txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA));
				}

				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80D))
				{
					// The senior-citizen flag has three meaningful codes: Y gives "Yes", N gives
					// "No", and S gives the "not claiming for self/family" text. Any other value
					// leaves the combo unchanged. The parents' flag below works the same way, with
					// P as the third code.
					if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
					{
						cboSeniorCitizenFlag.Text = "Yes";
					}
					else if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
					{
						cboSeniorCitizenFlag.Text = "No";
					}
					else if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
					{
						cboSeniorCitizenFlag.Text = "Not claiming for Self/ Family";
					}
					//80d self and family
					txtSelfAndFamily.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
					// The self/family figures come from the file, both for the non-senior and the
					// senior-citizen cases.
					txtHealthInsPremSlfFam.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
					txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);

					txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
					txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
					txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
					txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);

					if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
					{
						cboParentsSeniorCitizenFlag.Text = "Yes";
					}
					else if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
					{
						cboParentsSeniorCitizenFlag.Text = "No";
					}
					else if (Operators.CompareString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
					{
						cboParentsSeniorCitizenFlag.Text = "Not claiming for Parents";
					}
					//80d  Parents
					txtParents.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
					txtHlthInsPremParents.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
					txtPrevHlthChckUpParents.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);

					txtParentsSeniorCitizen.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
					txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
					txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
					txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);

					// The eligible 80D deduction is copied as stored.
					txtEligibleAmountOfDedn.Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);

					//Schedule DED - 80D Health Insurance, Self and family -Health Ins
					intRow = 0;
					// There are four insurance-policy grids: self/family (1a), self/family senior
					// citizen (1b), parents (2a) and parents senior citizen (2b). Each restarts at
					// row 0 and takes insurer, policy number and amount.
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls))
					{
						objEnumerator16 = objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.GetEnumerator();
						while (objEnumerator16.MoveNext())
						{
							var objItem = objEnumerator16.Current;
							if (intRow >= checked(spr80DHealthIns1a_Sheet1.RowCount - 1))
							{
								SheetView argSheetView28 = spr80DHealthIns1a_Sheet1;
								argSheetView28.RowCount = checked(argSheetView28.RowCount + 1);
							}

							spr80DHealthIns1a_Sheet1.Cells[intRow, 0].Text = objItem.InsurerName;
							spr80DHealthIns1a_Sheet1.Cells[intRow, 1].Text = objItem.PolicyNo;
							spr80DHealthIns1a_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.HealthInsAmt);

							intRow = checked(intRow + 1);
						}
					}

					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls))
					{
						objEnumerator17 = objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.GetEnumerator();
								while (objEnumerator17.MoveNext())
								{
									var objItem = objEnumerator17.Current;
									if (intRow >= checked(spr80DHealthIns1b_Sheet1.RowCount - 1))
									{
										SheetView argSheetView30 = spr80DHealthIns1b_Sheet1;
										argSheetView30.RowCount = checked(argSheetView30.RowCount + 1);
									}

									spr80DHealthIns1b_Sheet1.Cells[intRow, 0].Text = objItem.InsurerName;
									spr80DHealthIns1b_Sheet1.Cells[intRow, 1].Text = objItem.PolicyNo;
									spr80DHealthIns1b_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.HealthInsAmt);

									intRow = checked(intRow + 1);
								}
					}

					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls))
					{
						objEnumerator18 = objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.GetEnumerator();
								while (objEnumerator18.MoveNext())
								{
									var objItem = objEnumerator18.Current;
									if (intRow >= checked(spr80DHealthIns2a_Sheet1.RowCount - 1))
									{
										SheetView argSheetView32 = spr80DHealthIns2a_Sheet1;
										argSheetView32.RowCount = checked(argSheetView32.RowCount + 1);
									}

									spr80DHealthIns2a_Sheet1.Cells[intRow, 0].Text = objItem.InsurerName;
									spr80DHealthIns2a_Sheet1.Cells[intRow, 1].Text = objItem.PolicyNo;
									spr80DHealthIns2a_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.HealthInsAmt);

									intRow = checked(intRow + 1);
								}
					}

					intRow = 0;
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls))
					{
						objEnumerator19 = objITr1.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.GetEnumerator();
						while (objEnumerator19.MoveNext())
						{
							var objItem = objEnumerator19.Current;
							if (intRow >= checked(spr80DHealthIns2b_Sheet1.RowCount - 1))
							{
								SheetView argSheetView34 = spr80DHealthIns2b_Sheet1;
								argSheetView34.RowCount = checked(argSheetView34.RowCount + 1);
							}

							spr80DHealthIns2b_Sheet1.Cells[intRow, 0].Text = objItem.InsurerName;
							spr80DHealthIns2b_Sheet1.Cells[intRow, 1].Text = objItem.PolicyNo;
							spr80DHealthIns2b_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.HealthInsAmt);

							intRow = checked(intRow + 1);
						}
					}
				}

				intRow = 0;
				// Schedule 80DD holds a single record, written into row 0. The deduction amount is
				// written only when Conversion.Val of it is above 0; otherwise column 1 keeps its
				// previous text.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80DD))
				{
					if (intRow >= checked(spr80DD_Sheet1.RowCount - 1))
					{
						SheetView argSheetView36 = spr80DD_Sheet1;
						argSheetView36.RowCount = checked(argSheetView36.RowCount + 1);
					}

					spr80DD_Sheet1.Cells[intRow, 0].Value = objITr1.ITR.ITR1.Schedule80DD.NatureOfDisability;
					if (Conversion.Val(objITr1.ITR.ITR1.Schedule80DD.DeductionAmount) > 0)
					{
						spr80DD_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80DD.DeductionAmount);
					}
					spr80DD_Sheet1.Cells[intRow, 2].Value = objITr1.ITR.ITR1.Schedule80DD.DependentType;
					spr80DD_Sheet1.Cells[intRow, 3].Text = objITr1.ITR.ITR1.Schedule80DD.DependentPan;
					spr80DD_Sheet1.Cells[intRow, 4].Text = objITr1.ITR.ITR1.Schedule80DD.DependentAadhaar;
					spr80DD_Sheet1.Cells[intRow, 5].Value = objITr1.ITR.ITR1.Schedule80DD.TypeOfDisability;
					spr80DD_Sheet1.Cells[intRow, 6].Text = objITr1.ITR.ITR1.Schedule80DD.Form10IAAckNum;
					spr80DD_Sheet1.Cells[intRow, 7].Text = objITr1.ITR.ITR1.Schedule80DD.UDIDNum;

					intRow = checked(intRow + 1);
				}

				intRow = 0;
				// Schedule 80U is likewise a single record in row 0, with the same rule for the
				// amount.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80U))
				{
					if (intRow >= checked(spr80U_Sheet1.RowCount - 1))
					{
						SheetView argSheetView38 = spr80U_Sheet1;
						argSheetView38.RowCount = checked(argSheetView38.RowCount + 1);
					}

					spr80U_Sheet1.Cells[intRow, 0].Value = objITr1.ITR.ITR1.Schedule80U.NatureOfDisability;
					if (Conversion.Val(objITr1.ITR.ITR1.Schedule80U.DeductionAmount) > 0)
					{
						spr80U_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.Schedule80U.DeductionAmount);
					}
					spr80U_Sheet1.Cells[intRow, 2].Value = objITr1.ITR.ITR1.Schedule80U.TypeOfDisability;
					spr80U_Sheet1.Cells[intRow, 3].Text = objITr1.ITR.ITR1.Schedule80U.Form10IAAckNum;
					spr80U_Sheet1.Cells[intRow, 4].Text = objITr1.ITR.ITR1.Schedule80U.UDIDNum;

					intRow = checked(intRow + 1);
				}

				intRow = 0;
				// Political-party donations go one per row, with the date in column 0 when IsDate
				// accepts it.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80GGC) && !Information.IsNothing(objITr1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails))
				{

					objEnumerator20 = objITr1.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails.GetEnumerator();
					while (objEnumerator20.MoveNext())
					{
						var objItem = objEnumerator20.Current;
						if (intRow >= checked(spr80GGC_Sheet1.RowCount - 1))
						{
							SheetView argSheetView40 = spr80GGC_Sheet1;
							argSheetView40.RowCount = checked(argSheetView40.RowCount + 1);
						}
						if (Information.IsDate(objItem.DonationDate))
						{
							spr80GGC_Sheet1.Cells[intRow, 0].Text = Strings.Format(Conversions.ToDate(objItem.DonationDate), "dd/MM/yyyy");
						}

						spr80GGC_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objItem.DonationAmtCash);
						spr80GGC_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.DonationAmtOtherMode);
						spr80GGC_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objItem.DonationAmt);
						spr80GGC_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.EligibleDonationAmt);
						spr80GGC_Sheet1.Cells[intRow, 5].Text = objItem.TransactionRefNum;
						spr80GGC_Sheet1.Cells[intRow, 6].Text = objItem.IFSCCode;
						spr80GGC_Sheet1.Cells[intRow, 7].Text = objItem.PoliticalPartyName;
						spr80GGC_Sheet1.Cells[intRow, 8].Text = objItem.PoliticalPartyPAN;

						intRow = checked(intRow + 1);
					}
				}
				// The 80GGC Change handler is invoked with null arguments on every import.
				spr80GGC_Change(null, null);

				intRow = 0;


				// '80E Interest On Higher Education

				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80E) && !Information.IsNothing(objITr1.ITR.ITR1.Schedule80E.Schedule80EDtls))
				{
					// Education-loan rows for 80E. The Change handler after the loop runs only
					// when the detail list exists.
					objEnumerator21 = objITr1.ITR.ITR1.Schedule80E.Schedule80EDtls.GetEnumerator();
					while (objEnumerator21.MoveNext())
					{
						var objItem = objEnumerator21.Current;
						if (intRow >= checked(sprInt80E_Sheet1.RowCount - 1))
						{
							SheetView argSheetView42 = sprInt80E_Sheet1;
							argSheetView42.RowCount = checked(argSheetView42.RowCount + 1);
						}

						// Entries whose lender field is empty are not written, but intRow still
						// advances, so they leave an untouched row in place. Because CompareString
						// treats null as empty, a null lender is skipped the same way. The 80EE,
						// 80EEA and 80EEB grids below use the same rule.
						if (Operators.CompareString(objItem.LoanTknFrom, "", false) != 0)
						{
							sprInt80E_Sheet1.Cells[intRow, 0].Value = objItem.LoanTknFrom;
							sprInt80E_Sheet1.Cells[intRow, 1].Text = objItem.BankOrInstnName;
							sprInt80E_Sheet1.Cells[intRow, 2].Text = objItem.LoanAccNoOfBankOrInstnRefNo;
							if (Information.IsDate(objItem.DateofLoan))
							{
								sprInt80E_Sheet1.Cells[intRow, 3].Text = Strings.Format(Conversions.ToDate(objItem.DateofLoan), "dd/MM/yyyy");
							}
							sprInt80E_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.TotalLoanAmt);
							sprInt80E_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.LoanOutstndngAmt);
							sprInt80E_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objItem.Interest80E);
						}

						intRow = checked(intRow + 1);
					}
					sprInt80E_Change(null, null);
				}

				//'80EE - section : claim the deduction
				intRow = 0;
				// Loan rows for 80EE, with the same columns and skip rule as 80E. The interest
				// goes into column 6.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80EE) && !Information.IsNothing(objITr1.ITR.ITR1.Schedule80EE.Schedule80EEDtls))
				{
					objEnumerator22 = objITr1.ITR.ITR1.Schedule80EE.Schedule80EEDtls.GetEnumerator();
					while (objEnumerator22.MoveNext())
					{
						var objItem = objEnumerator22.Current;

						if (intRow >= checked(sprInt80EE_Sheet1.RowCount - 1))
						{
							SheetView argSheetView44 = sprInt80EE_Sheet1;
							argSheetView44.RowCount = checked(argSheetView44.RowCount + 1);
						}

						if (Operators.CompareString(objItem.LoanTknFrom, "", false) != 0)
						{
							sprInt80EE_Sheet1.Cells[intRow, 0].Value = objItem.LoanTknFrom;
							sprInt80EE_Sheet1.Cells[intRow, 1].Text = objItem.BankOrInstnName;
							sprInt80EE_Sheet1.Cells[intRow, 2].Text = objItem.LoanAccNoOfBankOrInstnRefNo;
							if (Information.IsDate(objItem.DateofLoan))
							{
								sprInt80EE_Sheet1.Cells[intRow, 3].Text = Strings.Format(Conversions.ToDate(objItem.DateofLoan), "dd/MM/yyyy");
							}
							sprInt80EE_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.TotalLoanAmt);
							sprInt80EE_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.LoanOutstndngAmt);
							sprInt80EE_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objItem.Interest80EE);
						}

						intRow = checked(intRow + 1);
					}
					sprInt80EE_Change(null, null);
				}

				//'80EEA : Claim the deduction
				intRow = 0;
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80EEA))
				{
					// The stamp-duty value is shown whenever Schedule80EEA exists. It passes
					// through Conversion.Val, so a missing value shows as "0".
					txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.Schedule80EEA.PropStmpDtyVal));
					if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls))
					{
						objEnumerator23 = objITr1.ITR.ITR1.Schedule80EEA.Schedule80EEADtls.GetEnumerator();
						while (objEnumerator23.MoveNext())
						{
							var objItem = objEnumerator23.Current;
							if (intRow >= checked(sprInt80EEA_Sheet1.RowCount - 1))
							{
								SheetView argSheetView46 = sprInt80EEA_Sheet1;
								argSheetView46.RowCount = checked(argSheetView46.RowCount + 1);
							}

							if (Operators.CompareString(objItem.LoanTknFrom, "", false) != 0)
							{
								sprInt80EEA_Sheet1.Cells[intRow, 0].Value = objItem.LoanTknFrom;
								sprInt80EEA_Sheet1.Cells[intRow, 1].Text = objItem.BankOrInstnName;
								sprInt80EEA_Sheet1.Cells[intRow, 2].Text = objItem.LoanAccNoOfBankOrInstnRefNo;
								if (Information.IsDate(objItem.DateofLoan))
								{
									sprInt80EEA_Sheet1.Cells[intRow, 3].Text = Strings.Format(Conversions.ToDate(objItem.DateofLoan), "dd/MM/yyyy");
								}
								sprInt80EEA_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.TotalLoanAmt);
								sprInt80EEA_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.LoanOutstndngAmt);
								sprInt80EEA_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objItem.Interest80EEA);
							}
							intRow = checked(intRow + 1);
						}
						sprInt80EEA_Change(null, null);
					}
				}

				//'80EEB : Claim the deduction
				intRow = 0;
				// Loan rows for 80EEB, which add the vehicle registration number in column 7.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80EEB) && !Information.IsNothing(objITr1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls))
				{
					objEnumerator24 = objITr1.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.GetEnumerator();
					while (objEnumerator24.MoveNext())
					{
						var objItem = objEnumerator24.Current;
						if (intRow >= checked(sprInt80EEB_Sheet1.RowCount - 1))
						{
							SheetView argSheetView48 = sprInt80EEB_Sheet1;
							argSheetView48.RowCount = checked(argSheetView48.RowCount + 1);
						}

						if (Operators.CompareString(objItem.LoanTknFrom, "", false) != 0)
						{
							sprInt80EEB_Sheet1.Cells[intRow, 0].Value = objItem.LoanTknFrom;
							sprInt80EEB_Sheet1.Cells[intRow, 1].Text = objItem.BankOrInstnName;
							sprInt80EEB_Sheet1.Cells[intRow, 2].Text = objItem.LoanAccNoOfBankOrInstnRefNo;
							if (Information.IsDate(objItem.DateofLoan))
							{
								sprInt80EEB_Sheet1.Cells[intRow, 3].Text = Strings.Format(Conversions.ToDate(objItem.DateofLoan), "dd/MM/yyyy");
							}
							sprInt80EEB_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.TotalLoanAmt);
							sprInt80EEB_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.LoanOutstndngAmt);
							sprInt80EEB_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objItem.Interest80EEB);
							sprInt80EEB_Sheet1.Cells[intRow, 7].Text = objItem.VehicleRegNo;
						}
						intRow = checked(intRow + 1);
					}
					sprInt80EEB_Change(null, null);
				}

				//'Schedule Dedn80C
				intRow = 0;
				// 80C detail rows put the amount in column 0 and the identification number in
				// column 1. The Change handler runs only when the list exists.
				if (!Information.IsNothing(objITr1.ITR.ITR1.Schedule80C) && !Information.IsNothing(objITr1.ITR.ITR1.Schedule80C.Schedule80CDtls))
				{
					objEnumerator25 = objITr1.ITR.ITR1.Schedule80C.Schedule80CDtls.GetEnumerator();
					while (objEnumerator25.MoveNext())
					{
						var objItem = objEnumerator25.Current;

						if (intRow >= checked(spr80CDetails_Sheet1.RowCount - 1))
						{
							SheetView argSheetView50 = spr80CDetails_Sheet1;
							argSheetView50.RowCount = checked(argSheetView50.RowCount + 1);
						}

						spr80CDetails_Sheet1.Cells[intRow, 0].Text = Conversions.ToString(objItem.Amount);
						spr80CDetails_Sheet1.Cells[intRow, 1].Text = objItem.IdentificationNo;
						intRow = checked(intRow + 1);
					}
					spr80CDetails_Change(null, null);
				}

				//'Schedule EA
				if (!Information.IsNothing(objITr1.ITR.ITR1.ScheduleEA10_13A))
				{
					// The HRA calculation sheet uses fixed rows 0 to 8 in column 1. Place of work
					// goes in as a cell Value, and the amounts go in as text.
					sprHRACalculation_Sheet1.Cells[0, 1].Value = objITr1.ITR.ITR1.ScheduleEA10_13A.Placeofwork;
					sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv);
					sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid);
					sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171);
					sprHRACalculation_Sheet1.Cells[4, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.BasicSalary);
					sprHRACalculation_Sheet1.Cells[5, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc);
					sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per);
					sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per);
					sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A);
				}

				if (!Information.IsNothing(objITr1.ITR.ITR1.LTCG112A))
				{
					// LTCG 112A sale value, cost and gain pass through Conversion.Val, so missing
					// figures show as "0".
					txtCGSale.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.LTCG112A.TotSaleCnsdrn));
					txtCGCost.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.LTCG112A.TotCstAcqisn));
					txtLTCG112A.Text = Conversions.ToString(Conversion.Val(objITr1.ITR.ITR1.LTCG112A.LongCap112A));
				}

				//'Tax Deducted
				intRow = 0;
				// TDS on salary: each deductor becomes one row with TAN, name, income charged and
				// TDS. The total is set whenever the node exists.
				if (!Information.IsNothing(objITr1.ITR.ITR1.TDSonSalaries))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.TDSonSalaries.TDSonSalary))
					{
						objEnumerator26 = objITr1.ITR.ITR1.TDSonSalaries.TDSonSalary.GetEnumerator();
						while (objEnumerator26.MoveNext())
						{
							var objItem = objEnumerator26.Current;
							if (objITr1.ITR.ITR1.TDSonSalaries.TDSonSalary.Count >= checked(sprTDS16AB_Sheet1.RowCount - 1))
							{
								SheetView argSheetView52 = sprTDS16AB_Sheet1;
								argSheetView52.RowCount = checked(argSheetView52.RowCount + 1);
							}

							sprTDS16AB_Sheet1.Cells[intRow, 0].Text = objItem.EmployerOrDeductorOrCollectDetl.TAN;
							sprTDS16AB_Sheet1.Cells[intRow, 1].Text = objItem.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
							sprTDS16AB_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.IncChrgSal);
							sprTDS16AB_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objItem.TotalTDSSal);

							intRow = checked(intRow + 1);
						}
					}

					txtTotTaxDeductedFrmSal.Text = Conversions.ToString(objITr1.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries);
				}

				intRow = 0;
				int intTotTx = 0;

				// TDS other than salary is read only when the file's total is above 0. A file that
				// lists deductions but has a zero or missing total leaves this grid and both total
				// boxes unchanged.
				if (!Information.IsNothing(objITr1.ITR.ITR1.TDSonOthThanSals) && Conversion.Val(objITr1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals) > 0)
				{
				intTotTx = 0;

					objEnumerator27 = objITr1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.GetEnumerator();
					while (objEnumerator27.MoveNext())
					{
						var objItem = objEnumerator27.Current;

						if (objITr1.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Count >= checked(sprTDS16A_Sheet1.RowCount - 1))
						{
							SheetView argSheetView54 = sprTDS16A_Sheet1;
							argSheetView54.RowCount = checked(argSheetView54.RowCount + 1);
						}

						sprTDS16A_Sheet1.Cells[intRow, 0].Text = objItem.EmployerOrDeductorOrCollectDetl.TAN;
						sprTDS16A_Sheet1.Cells[intRow, 1].Text = objItem.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
						sprTDS16A_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.AmtForTaxDeduct);
						sprTDS16A_Sheet1.Cells[intRow, 3].Value = objItem.DeductedYr;
						sprTDS16A_Sheet1.Cells[intRow, 4].Value = objItem.TotTDSOnAmtPaid;
						sprTDS16A_Sheet1.Cells[intRow, 5].Value = objItem.ClaimOutOfTotTDSOnAmtPaid;
						sprTDS16A_Sheet1.Cells[intRow, 6].Value = objItem.TDSSection;
						// The running total adds the column-4 value of each row and rounds after
						// each addition; Math.Round by default rounds halves to the even
						// neighbour. For example, 1200.4 gives 1200, then adding 300.5 gives
						// 1500.5, which rounds to 1500. The checked cast throws if the sum exceeds
						// int.
						intTotTx = checked((int)Math.Round(intTotTx + Conversion.Val(sprTDS16A_Sheet1.Cells[intRow, 4].Value)));


						intRow = checked(intRow + 1);
					}


					// The claimed-amount box shows the file's own total, while the deducted-amount
					// box shows the sum computed above from column 4.
					txtTotAmtClaimed.Text = Conversions.ToString(objITr1.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals);
					txtTotTaxDctdOthThanSal.Text = Conversions.ToString(intTotTx);
				}

				//'TDS 26QC
				intRow = 0;
				// Section 26QC rows: tenant PAN, Aadhaar and name, receipts, year, TDS deducted
				// and TDS claimed, with the TDS section as a cell Value in column 7.
				if (!Information.IsNothing(objITr1.ITR.ITR1.ScheduleTDS3Dtls))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details))
					{
						objEnumerator28 = objITr1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.GetEnumerator();
						while (objEnumerator28.MoveNext())
						{
							var objItem = objEnumerator28.Current;
							if (objITr1.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Count >= checked(sprTDS26QC_Sheet1.RowCount - 1))
							{
								SheetView argSheetView56 = sprTDS26QC_Sheet1;
								argSheetView56.RowCount = checked(argSheetView56.RowCount + 1);
							}

							sprTDS26QC_Sheet1.Cells[intRow, 0].Text = objItem.PANofTenant;
							sprTDS26QC_Sheet1.Cells[intRow, 1].Text = objItem.AadhaarofTenant;
							sprTDS26QC_Sheet1.Cells[intRow, 2].Text = objItem.NameOfTenant;
							sprTDS26QC_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objItem.GrsRcptToTaxDeduct);
							sprTDS26QC_Sheet1.Cells[intRow, 4].Text = objItem.DeductedYr;
							sprTDS26QC_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.TDSDeducted);
							sprTDS26QC_Sheet1.Cells[intRow, 6].Text = Conversions.ToString(objItem.TDSClaimed);
							sprTDS26QC_Sheet1.Cells[intRow, 7].Value = objItem.TDSSection;

							intRow = checked(intRow + 1);
						}
					}
					txtTDS26QC.Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details);
				}



				//'Schedule TCS
				intRow = 0;
				// TCS rows give collector TAN and name, amount collected, year, total TCS, and the
				// amount claimed this year.
				if (!Information.IsNothing(objITr1.ITR.ITR1.ScheduleTCS))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.ScheduleTCS.TCS))
					{
						objEnumerator29 = objITr1.ITR.ITR1.ScheduleTCS.TCS.GetEnumerator();
						while (objEnumerator29.MoveNext())
						{
							var objItem = objEnumerator29.Current;
							if (objITr1.ITR.ITR1.ScheduleTCS.TCS.Count >= checked(sprTCS_Sheet1.RowCount - 1))
							{
								SheetView argSheetView58 = sprTCS_Sheet1;
								argSheetView58.RowCount = checked(argSheetView58.RowCount + 1);
							}

							sprTCS_Sheet1.Cells[intRow, 0].Text = objItem.EmployerOrDeductorOrCollectDetl.TAN;
							sprTCS_Sheet1.Cells[intRow, 1].Text = objItem.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
							sprTCS_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objItem.AmtTaxCollected);
							sprTCS_Sheet1.Cells[intRow, 3].Text = objItem.CollectedYr;
							sprTCS_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.TotalTCS);
							sprTCS_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(objItem.AmtTCSClaimedThisYear);

							intRow = checked(intRow + 1);
						}
					}
					txtTotalTCS.Text = Conversions.ToString(objITr1.ITR.ITR1.ScheduleTCS.TotalSchTCS);
				}

				//'Tax Payment from Adv tax
				intRow = 0;

				// Challan rows for advance and self-assessment tax. The payment type is written
				// only when present.
				if (!Information.IsNothing(objITr1.ITR.ITR1.TaxPayments))
				{
					if (!Information.IsNothing(objITr1.ITR.ITR1.TaxPayments.TaxPayment))
					{
						objEnumerator30 = objITr1.ITR.ITR1.TaxPayments.TaxPayment.GetEnumerator();
						while (objEnumerator30.MoveNext())
						{
							var objItem = objEnumerator30.Current;
							if (objITr1.ITR.ITR1.TaxPayments.TaxPayment.Count >= checked(sprTxPayment_Sheet1.RowCount - 1))
							{
								SheetView argSheetView60 = sprTxPayment_Sheet1;
								argSheetView60.RowCount = checked(argSheetView60.RowCount + 1);
							}

							if (!Information.IsNothing(objItem.PaymentType))
							{
								sprTxPayment_Sheet1.Cells[intRow, 0].Text = objItem.PaymentType;
							}

							sprTxPayment_Sheet1.Cells[intRow, 1].Text = objItem.BSRCode;
							if (Information.IsDate(objItem.DateDep))
							{
								// The deposit date is shown as day/month/four-digit year only when
								// IsDate accepts it.
								sprTxPayment_Sheet1.Cells[intRow, 2].Text = Strings.Format(Conversions.ToDate(objItem.DateDep), "dd/MM/yyyy");
							}
							sprTxPayment_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objItem.SrlNoOfChaln);
							sprTxPayment_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objItem.Amt);

							intRow = checked(intRow + 1);
						}
					}
					txtTotAdvTxAmt.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxPayments.TotalTaxPayments);
				}

				//Verification
				txtFullName.Text = objITr1.ITR.ITR1.Verification.Declaration.AssesseeVerName;
				// The verification name, father's name, PAN and place are copied unconditionally.
				txtFatherName.Text = objITr1.ITR.ITR1.Verification.Declaration.FatherName;
				txtVerificationPAN.Text = objITr1.ITR.ITR1.Verification.Declaration.AssesseeVerPAN;
				txtFormPlace.Text = objITr1.ITR.ITR1.Verification.Place;

				switch (objITr1.ITR.ITR1.Verification.Capacity)
				{
					// Capacity code S selects list index 0 and R selects index 1. Any other value
					// leaves the selection as it was.
					case "S":
						cboCapacity.SelectedIndex = 0;
						break;

					case "R":
						cboCapacity.SelectedIndex = 1;
						break;
				}

				// The tax return preparer's ID, name and reimbursement are filled only when that
				// node exists.
				if (!Information.IsNothing(objITr1.ITR.ITR1.TaxReturnPreparer))
				{
					txtTRPIDNo.Text = objITr1.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP;
					txtNameOfTRP.Text = objITr1.ITR.ITR1.TaxReturnPreparer.NameOfTRP;
					txtTRPAmount.Text = Conversions.ToString(objITr1.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov);
				}
				// The cboReturnType handler is attached again now that every control has been
				// filled.
				cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
			}
		}
	}
}
