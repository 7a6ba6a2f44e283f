/*
 * Fills the ITR-2 form's general-information controls from a parsed JSON return and handles two
 * form events. ImportPartA_GEN1 walks PersonalInfo and FilingStatus under
 * objJSon.ITR.ITR2.PartA_GEN1. It turns short codes into combo texts or indexes and writes
 * repeating entries into three grids, adding rows as it goes. It also writes the exemption slab in
 * TPITRMod1. It calls Connect.CheckSeniorCitizen with the DOB and residential-status texts, so
 * those two controls must be filled before that call. The event handlers copy one textbox into
 * another, and on closing they read a return file keyed by the first assessee row.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2U_25
	{
		/// <summary>
		/// Only reads from objJSon. PersonalInfo, Address and FilingStatus are used without null
		/// checks, so a null at any of them throws NullReferenceException.
		/// </summary>
		private void ImportPartA_GEN1(ref ITR2U_25MainJson objJSon)
		{
			// One row cursor is shared by the three grid loops below and is reset to 0 before
			// each.
			short introw = 0;

			txtFirstName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
			txtMiddleName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
			txtLastName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
			txtPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN;
			txtAddress1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
			txtAddress2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName;
			txtAddress3.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
			txtAddress4.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
			txtCity.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
			cboState.Text = TPITRMod1.DecodeState(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode);
			// The pin code is numeric in the JSON and is turned into text for the textbox.
			txtPIN.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.PinCode);
			txtZipCode.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode;

			// Phone is optional. When it is absent, the STD code and phone textboxes keep whatever
			// they held before.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone))
			{
				txtSTDCode.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
			}
			txtMobileNoCountryCode1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
			txtMobileNo1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo);
			txtMobileNoCountryCode2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
			txtMobileNo2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
			txtEmail1.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress);
			txtEmail2.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec);

			// Only RES, NRI and NOR are recognised. A null or unknown code falls to the default
			// and shows "Resident".
			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ResidentialStatus)
			{
				case "RES":
					cboResStatus.Text = "Resident";
					break;
				case "NRI":
					cboResStatus.Text = "Non-Resident";
					break;
				case "NOR":
					cboResStatus.Text = "R-NOR";
					break;
				default:
					cboResStatus.Text = "Resident";
					break;
			}

			// The DOB is parsed with Conversions.ToDate and reformatted as dd/MM/yyyy. That text
			// and the residential status set just above are passed to the senior-citizen check, so
			// the status switch must run first.
			if (!string.IsNullOrEmpty(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
				Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
			}

			// Any Status other than exactly "I", including null, is treated as HUF. Only that
			// branch sets the exemption slab: 250000, or 300000 when blnNewTaxRegime is true. The
			// flag is read before the regime combos below are filled.
			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Status, "I"))
			{
				cboStatus.Text = "Individual";
			}
			else
			{
				cboStatus.Text = "HUF";
				TPITRMod1.dblExemptionSlab = 250000.0d;
				if (blnNewTaxRegime)
				{
					TPITRMod1.dblExemptionSlab = 300000.0d;
				}
			}

			txtAadharNo.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo);

			// "Y" sets both regime combos and "N" sets only the new-regime combo. Any other value
			// leaves both combos as they were.
			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y"))
			{
				cboOutNewTax.Text = "Yes";
				cboNewTaxRegime.Text = "No";
			}
			else if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "N"))
			{
				cboNewTaxRegime.Text = "Yes";
			}

			// The SEBI registration number is copied only when the flag is "Y".
			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y"))
			{
				cboFiiFpiFlag.Text = "Yes";
				txtsebiRegnNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SebiRegnNo;
			}
			else
			{
				cboFiiFpiFlag.Text = "No";
			}

			// Maps the numeric return section to a combo index, with 15 skipped. So 11 to 14 give
			// 0 to 3 and 16 to 21 give 4 to 9; for example, 17 gives 5. Any other code leaves the
			// selection unchanged.
			int ReturnFileSec = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReturnFileSec;
			if (ReturnFileSec == Conversions.ToInteger("11"))
			{
				cboReturnCode.SelectedIndex = 0;
			}
			else if (ReturnFileSec == Conversions.ToInteger("12"))
			{
				cboReturnCode.SelectedIndex = 1;
			}
			else if (ReturnFileSec == Conversions.ToInteger("13"))
			{
				cboReturnCode.SelectedIndex = 2;
			}
			else if (ReturnFileSec == Conversions.ToInteger("14"))
			{
				cboReturnCode.SelectedIndex = 3;
			}
			else if (ReturnFileSec == Conversions.ToInteger("16"))
			{
				cboReturnCode.SelectedIndex = 4;
			}
			else if (ReturnFileSec == Conversions.ToInteger("17"))
			{
				cboReturnCode.SelectedIndex = 5;
			}
			else if (ReturnFileSec == Conversions.ToInteger("18"))
			{
				cboReturnCode.SelectedIndex = 6;
			}
			else if (ReturnFileSec == Conversions.ToInteger("19"))
			{
				cboReturnCode.SelectedIndex = 7;
			}
			else if (ReturnFileSec == Conversions.ToInteger("20"))
			{
				cboReturnCode.SelectedIndex = 8;
			}
			else if (ReturnFileSec == Conversions.ToInteger("21"))
			{
				cboReturnCode.SelectedIndex = 9;
			}

			// LEI details are optional. The date is written only if IsDate accepts it, and the
			// number only if it is non-empty.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls))
			{
				if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}

				if (!string.IsNullOrEmpty(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber))
				{
					txtLEINumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				}
			}

			if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate))
			{
				cboITRDueDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
			}

			// This switch and the three after it recognise only "Y" and "N", so any other value
			// leaves the combo untouched. The matching amount textboxes are filled only on "Y".
			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139)
			{
				case "Y":
					cboSevenProvo.Text = "Yes";
					break;
				case "N":
					cboSevenProvo.Text = "No";
					break;
			}

			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg)
			{
				case "Y":
					cboDiposited1Crore.Text = "Yes";
					txtDiposited1Crore.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
					break;
				case "N":
					cboDiposited1Crore.Text = "No";
					break;
			}

			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg)
			{
				case "Y":
					cboTravelExpenses.Text = "Yes";
					txtTravelExpenses.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
					break;
				case "N":
					cboTravelExpenses.Text = "No";
					break;
			}

			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg)
			{
				case "Y":
					cboElectric.Text = "Yes";
					txtElectric.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
					break;
				case "N":
					cboElectric.Text = "No";
					break;
			}

			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i)
			{
				case "Y":
					cboclauseiv7provisio139i.Text = "Yes";
					break;
				case "N":
					cboclauseiv7provisio139i.Text = "No";
					break;
			}

			// Adds a grid row whenever the cursor reaches the last row, which keeps one spare row
			// at the bottom. Example: with RowCount 3 and three entries, rows 0 and 1 are written
			// as they are. At introw 2 (2 >= 2) RowCount becomes 4, row 2 is written and row 3
			// stays empty.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls))
			{
				introw = 0;
				foreach (var clauseiv7provisio139iDtlslst in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
				{
					if (introw >= (sprclauseiv7provisio139iType_Sheet1.RowCount - 1))
					{
						sprclauseiv7provisio139iType_Sheet1.RowCount = sprclauseiv7provisio139iType_Sheet1.RowCount + 1;
					}

					sprclauseiv7provisio139iType_Sheet1.Cells[introw, 0].Value = clauseiv7provisio139iDtlslst.clauseiv7provisio139iNature;
					sprclauseiv7provisio139iType_Sheet1.Cells[introw, 1].Text = Conversions.ToString(clauseiv7provisio139iDtlslst.clauseiv7provisio139iAmount);

					// The cursor is a short, so Conversions.ToShort throws if the count passes
					// 32767.
					introw = Conversions.ToShort(introw + 1m);
				}
			}

			txtNoticeNumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeNo;
			// These two dates are only null-checked, not passed through IsDate, so a non-null
			// value must parse as a date.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
			}
			txtReceiptNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReceiptNo;
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}

			// Nine condition codes fold into four indexes: 1, 3 and 5 give 0; 2 and 4 give 1; 6
			// and 8 give 2; 7 and 9 give 3. For example, "6" gives 2. Unlisted codes leave the
			// selection unchanged.
			switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus)
			{
				case "1":
					cboSubResident.SelectedIndex = 0;
					break;
				case "2":
					cboSubResident.SelectedIndex = 1;
					break;
				case "8":
					cboSubResident.SelectedIndex = 2;
					break;
				case "9":
					cboSubResident.SelectedIndex = 3;
					break;
				case "5":
					cboSubResident.SelectedIndex = 0;
					break;
				case "3":
					cboSubResident.SelectedIndex = 0;
					break;
				case "4":
					cboSubResident.SelectedIndex = 1;
					break;
				case "6":
					cboSubResident.SelectedIndex = 2;
					break;
				case "7":
					cboSubResident.SelectedIndex = 3;
					break;
			}

			// Every entry overwrites the same two controls, so only the last jurisdiction and TIN
			// stay on screen. The list itself is not null-checked. The display text is the country
			// name, a hyphen and the code.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr))
			{
				foreach (var JurisdictionResPrevYrDtlslst in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
				{
					cboNonResJuri.Text = TPITRMod1.GetCountryName(JurisdictionResPrevYrDtlslst.JurisdictionResidence) + "-" + JurisdictionResPrevYrDtlslst.JurisdictionResidence;
					txtNonResTIN.Text = JurisdictionResPrevYrDtlslst.TIN;
				}
			}

			txtNonResPeriod.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
			txtNonResTIN2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);

			// Anything other than "Y", including null, shows "No". The same holds for the
			// representative flag below.
			cboBenefitUs115HFlg.Text = Conversions.ToString(string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y") ? "Yes" : "No");

			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y"))
			{
				cboRep.Text = "Yes";
			}
			else
			{
				cboRep.Text = "No";
			}

			// Representative fields are filled only when AssesseeRep exists, and RepCapacity L, M,
			// G and O give indexes 0 to 3. The Portuguese civil code flag is read only inside this
			// block, so it is not shown when there is no representative.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep))
			{
				txtReprName.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName;

				switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity)
				{
					case "L":
						cboRepCapacity.SelectedIndex = 0;
						break;
					case "M":
						cboRepCapacity.SelectedIndex = 1;
						break;
					case "G":
						cboRepCapacity.SelectedIndex = 2;
						break;
					case "O":
						cboRepCapacity.SelectedIndex = 3;
						break;
				}

				txtReprAddress.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
				mskReprPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
				txtReprAadhar.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);

				if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y"))
				{
					cboCivilCode.Text = "Yes";
				}
				else if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A, "N"))
				{
					cboCivilCode.Text = "No";
				}
			}

			// Interaction.IIf takes both strings as already evaluated arguments and returns the
			// one picked by the "Y" test, so any other value shows "No".
			cboDirector.Text = Conversions.ToString(Interaction.IIf(string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y"), "Yes", "No"));

			introw = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
			{
				foreach (var CompDirectorPrvYrDtlslst in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
				{
					// This grow test compares the list's total Count, not the cursor, with
					// RowCount. So a row is added on each pass while Count >= RowCount - 1.
					// Example: Count 3 and RowCount 2 give 3, then 4, then 5 rows after three
					// passes.
					if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Count >= (sprDirector_Sheet1.RowCount - 1))
					{
						sprDirector_Sheet1.RowCount = sprDirector_Sheet1.RowCount + 1;
					}

					sprDirector_Sheet1.Cells[introw, 0].Value = CompDirectorPrvYrDtlslst.NameOfCompany;
					sprDirector_Sheet1.Cells[introw, 1].Value = CompDirectorPrvYrDtlslst.CompanyType;
					sprDirector_Sheet1.Cells[introw, 2].Text = CompDirectorPrvYrDtlslst.PAN;
					sprDirector_Sheet1.Cells[introw, 3].Value = CompDirectorPrvYrDtlslst.SharesTypes;
					sprDirector_Sheet1.Cells[introw, 4].Text = CompDirectorPrvYrDtlslst.DIN;
					introw = Conversions.ToShort(introw + 1m);
				}
			}

			cboUnlisted.Text = Conversions.ToString(Interaction.IIf(string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y"), "Yes", "No"));
			introw = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
			{
				foreach (var HeldUnlistedEqShrPrYrDtlslst in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					// This loop uses the same spare-row rule as the first grid loop.
					if (introw >= (sprUnlisted_Sheet1.RowCount - 1))
					{
						sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
					}

					sprUnlisted_Sheet1.Cells[introw, 0].Text = HeldUnlistedEqShrPrYrDtlslst.NameOfCompany;
					// Only "D" and "F" are mapped. Any other company type leaves column 1 as it
					// was.
					switch (HeldUnlistedEqShrPrYrDtlslst.CompanyType)
					{
						case "D":
							sprUnlisted_Sheet1.Cells[introw, 1].Value = "Domestic";
							break;
						case "F":
							sprUnlisted_Sheet1.Cells[introw, 1].Value = "Foreign";
							break;
					}

					sprUnlisted_Sheet1.Cells[introw, 2].Text = HeldUnlistedEqShrPrYrDtlslst.PAN;
					sprUnlisted_Sheet1.Cells[introw, 3].Value = HeldUnlistedEqShrPrYrDtlslst.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[introw, 4].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.OpngBalCostOfAcquisition);
					sprUnlisted_Sheet1.Cells[introw, 5].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.ShrAcqDurYrNumberOfShares);
					// The purchase date cell is filled only for a non-empty string, which is then
					// reformatted as dd/MM/yyyy.
					if (!string.IsNullOrEmpty(HeldUnlistedEqShrPrYrDtlslst.DateOfSubscrPurchase))
					{
						sprUnlisted_Sheet1.Cells[introw, 6].Text = Strings.Format(Conversions.ToDate(HeldUnlistedEqShrPrYrDtlslst.DateOfSubscrPurchase), "dd/MM/yyyy");
					}

					sprUnlisted_Sheet1.Cells[introw, 7].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.FaceValuePerShare);
					sprUnlisted_Sheet1.Cells[introw, 8].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.IssuePricePerShare);

					sprUnlisted_Sheet1.Cells[introw, 9].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.PurchasePricePerShare);
					sprUnlisted_Sheet1.Cells[introw, 10].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.ShrTrnfNumberOfShares);
					sprUnlisted_Sheet1.Cells[introw, 11].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.ShrTrnfSaleConsideration);
					sprUnlisted_Sheet1.Cells[introw, 12].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.ClsngBalNumberOfShares);
					sprUnlisted_Sheet1.Cells[introw, 13].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtlslst.ClsngBalCostOfAcquisition);

					introw = Conversions.ToShort(introw + 1m);
				}
			}
		}

		/// <summary>
		/// Runs on every edit, so the relief textbox always holds the current total of
		/// DTA-applicable income text.
		/// </summary>
		private void txtTotIncDTAAppl_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtRelief90.Text = txtTotIncDTAAppl.Text;
		}

		/// <summary>
		/// Reads the return file named by File_No in the first assessee row, which requires
		/// dtAssesseeInfo to have at least one row. The closing itself is not cancelled here.
		/// </summary>
		private void frmITR2_FormClosing(object sender, FormClosingEventArgs e)
		{
			clsReturnFile clsFile = new clsReturnFile();
			clsFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}
	}
}
