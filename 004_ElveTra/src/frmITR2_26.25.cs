/*
 * Copies the general-information section of a parsed ITR-2 JSON object into this form's text
 * boxes, combo boxes and spread grids. Along the way it turns coded values (state and country
 * codes, "Y"/"N" flags, residential status codes, section numbers) into the display text or list
 * index each control expects. The import also updates shared module state: the HUF path sets
 * TPITRMod1.dblExemptionSlab from blnNewTaxRegime. It passes TPITRMod1.strAY, the formatted birth
 * date and the residential status to Connect.CheckSeniorCitizen, so status must be filled before
 * the date. Two small handlers complete the file: one mirrors a text box into another, and one
 * reads the return file for the assessee's file number when the form closes.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop.Word;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium.Internal;
using BriteRex.API21;
using ElveTra;
using System.Data.OleDb;
using DataTable = System.Data.DataTable;
using TextBox = System.Windows.Forms.TextBox;
using OpenQA.Selenium.Support.Extensions;
using SelectElement = OpenQA.Selenium.Support.UI.SelectElement;

namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
	#region "Import Json Data"

		/// <summary>
		/// Reads only objJSon.ITR.ITR2.PartA_GEN1, both PersonalInfo and FilingStatus, and writes
		/// nothing back despite the ref parameter. Only some optional parts are checked for null
		/// before use: Phone, SecondaryAdd, LEIDtls, the clause iv list, NoticeDate,
		/// OrigRetFiledDate, the jurisdiction, director and unlisted-share lists, and AssesseeRep.
		/// </summary>
		private void ImportPartA_GEN1(ref ITR2_26MainJson objJSon)
		{
			// Row index shared by the director grid and then the unlisted-share grid; it is reset
			// to 0 between them.
			short I = 0;
			// Row index for the clause iv grid; it is set to 0 only when that list is present.
			short J;

			txtFirstName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
			txtMiddleName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
			txtLastName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
			txtPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN;

			txtAddress1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
			txtAddress2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName;
			txtAddress3.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
			txtAddress4.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
			txtCity.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
			// State and country arrive as codes and are shown as names through the TPITRMod1
			// lookups.
			cboState.Text = TPITRMod1.DecodeState(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode);
			txtPIN.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.PinCode);
			txtZipCode.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode;
			// Phone is optional; when it is null, the STD code and phone boxes keep whatever text
			// they already held.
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
			// The alternate address is loaded only when SecondaryAdd is non-null; "Y" shows "Yes",
			// and any other value shows "No".
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.SecondaryAdd))
			{
				cboSecAdd.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.SecondaryAdd, "Y", false) == 0, "Yes", "No"));
				txtSecAddress1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceNo;
				txtSecAddress2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceName;
				txtSecAddress3.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.RoadOrStreet;
				txtSecAddress4.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.LocalityOrArea;
				txtCity1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict;
				cboState1.Text = TPITRMod1.DecodeState(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.StateCode);
				cboCountry1.Text = TPITRMod1.GetCountryName(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.CountryCode);
				txtPIN1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.PinCode);
				txtZipCode1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ZipCode;
			}
			// Maps RES, NRI and NOR to their combo texts; any other value, including null
			// (string.Equals returns false for it), falls back to "Resident".
			string stringResStatus = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ResidentialStatus;
			if (string.Equals(stringResStatus, "RES"))
			{
				cboResStatus.Text = "Resident";
			}
			else if (string.Equals(stringResStatus, "NRI"))
			{
				cboResStatus.Text = "Non-Resident";
			}
			else if (string.Equals(stringResStatus, "NOR"))
			{
				cboResStatus.Text = "R-NOR";
			}
			else
			{
				cboResStatus.Text = "Resident";
			}
			// The VB string comparison treats null as equal to "", so a null or empty DOB is
			// skipped. Otherwise the date is reformatted to dd/MM/yyyy before the senior-citizen
			// check, which also reads the status chosen just above.
			if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB, "", false) != 0)
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
				Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
			}
			// "I" means Individual and leaves the exemption slab alone. Any other status,
			// including null, is shown as HUF and sets the slab to 250000, raised to 400000 when
			// blnNewTaxRegime is already true.
			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Status, "I"))
			{
				cboStatus.Text = "Individual";
			}
			else
			{
				cboStatus.Text = "HUF";
				TPITRMod1.dblExemptionSlab = 250000D;
				if (blnNewTaxRegime)
				{
					TPITRMod1.dblExemptionSlab = 400000D;
				}
			}
			txtAadharNo.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo);
			// "Y" sets opt-out to Yes and new regime to No, and "N" sets only new regime to Yes.
			// Any other value leaves both combos as they were.
			if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y"))
			{
				cboOutNewTax.Text = "Yes";
				cboNewTaxRegime.Text = "No";
			}
			else if (string.Equals(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "N"))
			{
				cboNewTaxRegime.Text = "Yes";
			}

			// The SEBI registration number is copied only for "Y"; otherwise the box keeps its
			// previous text.
			if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
			{
				cboFiiFpiFlag.Text = "Yes";
				txtsebiRegnNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SebiRegnNo;
			}
			else
			{
				cboFiiFpiFlag.Text = "No";
			}
		    // Maps the filing section number to a list position: 11 to 14 give indices 0 to 3, 15
		    // has no entry, and 16 to 20 give 4 to 8. For example, 17 selects index 5, and an
		    // unlisted number leaves the selection unchanged.
		    int intReturnFileSec = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReturnFileSec;
			if (intReturnFileSec == Conversions.ToInteger("11"))
			{
				cboReturnCode.SelectedIndex = 0;
			}
			else if (intReturnFileSec == Conversions.ToInteger("12"))
			{
				cboReturnCode.SelectedIndex = 1;
			}
			else if (intReturnFileSec == Conversions.ToInteger("13"))
			{
				cboReturnCode.SelectedIndex = 2;
			}
			else if (intReturnFileSec == Conversions.ToInteger("14"))
			{
				cboReturnCode.SelectedIndex = 3;
			}
			else if (intReturnFileSec == Conversions.ToInteger("16"))
			{
				cboReturnCode.SelectedIndex = 4;
			}
			else if (intReturnFileSec == Conversions.ToInteger("17"))
			{
				cboReturnCode.SelectedIndex = 5;
			}
			else if (intReturnFileSec == Conversions.ToInteger("18"))
			{
				cboReturnCode.SelectedIndex = 6;
			}
			else if (intReturnFileSec == Conversions.ToInteger("19"))
			{
				cboReturnCode.SelectedIndex = 7;
			}
			else if (intReturnFileSec == Conversions.ToInteger("20"))
			{
				cboReturnCode.SelectedIndex = 8;
			}
			// Within LEI details, the validity date is written only when it parses as a date, and
			// the number only when it is non-empty.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls))
			{
				if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}
				if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
				{
					txtLEINumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				}
			}
			// The due date is shown only when it parses as a date; otherwise the combo keeps its
			// text.
			if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate))
			{
				cboITRDueDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
			}
			
			//7th Provi
			string stringSevenProv139 = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139;
			// Each seventh-proviso flag maps "Y" and "N" to Yes and No; any other value leaves its
			// combo untouched.
			if (string.Equals(stringSevenProv139, "Y"))
			{
				cboSevenProvo.Text = "Yes";
			}
			else if (string.Equals(stringSevenProv139, "N"))
			{
				cboSevenProvo.Text = "No";
			}
			string stringdeposit1Cr = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg;
			// In these flag pairs, the amount box is filled only on "Y". On "N" the combo changes
			// but any earlier amount stays.
			if (string.Equals(stringdeposit1Cr, "Y"))
			{
				cboDiposited1Crore.Text = "Yes";
				txtDiposited1Crore.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
			}
			else if (string.Equals(stringdeposit1Cr, "N"))
			{
				cboDiposited1Crore.Text = "No";
			}
			string stringTravelExp2Lk = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg;
			if (string.Equals(stringTravelExp2Lk, "Y"))
			{
				cboTravelExpenses.Text = "Yes";
				txtTravelExpenses.Text =  Conversions.ToString( objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
			}
			else if (string.Equals(stringTravelExp2Lk, "N"))
			{
				cboTravelExpenses.Text = "No";
			}
			string stringElectric = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg;
			if (string.Equals(stringElectric, "Y"))
			{
				cboElectric.Text = "Yes";
				txtElectric.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
			}
			else if (string.Equals(stringElectric, "N"))
			{
				cboElectric.Text = "No";
			}
			string stringIvClause = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i;
			if (string.Equals(stringIvClause, "Y"))
			{
				cboclauseiv7provisio139i.Text = "Yes";
			}
			else if (string.Equals(stringIvClause, "N"))
			{
				cboclauseiv7provisio139i.Text = "No";
			}
			// Rows are written from row 0. When J reaches the last row, one row is added first, so
			// an empty row always stays at the bottom. For example, with RowCount 3, the third
			// item has J = 2, which is 2 or more, so RowCount becomes 4 before row 2 is written.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls))
			{
				J = 0;
				foreach (ITR2_26MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson item9 in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
				{
					if (J >= checked(sprclauseiv7provisio139iType_Sheet1.RowCount - 1))
					{
						SheetView sheetView37 = sprclauseiv7provisio139iType_Sheet1;
						sheetView37.RowCount += 1;
					}
					sprclauseiv7provisio139iType_Sheet1.Cells[(int)J, 0].Value = item9.clauseiv7provisio139iNature;
					sprclauseiv7provisio139iType_Sheet1.Cells[(int)J, 1].Text = Conversions.ToString(item9.clauseiv7provisio139iAmount);
					J = (short)(J + 1);
				}
			}

			txtNoticeNumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeNo;
			// Only null is checked here, so a non-null NoticeDate must be convertible by
			// Conversions.ToDate.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
			}
			txtReceiptNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReceiptNo;
			// As with the notice date, a non-null original filing date is converted without an
			// IsDate test.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate ))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}
		    // Nine condition codes fold into four list positions: 1, 3 and 5 give 0; 2 and 4 give
		    // 1; 8 and 6 give 2; 9 and 7 give 3. Any other code leaves the selection unchanged.
		    string stringConditions = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus;
			if (string.Equals(stringConditions, "1"))
			{
				cboSubResident.SelectedIndex = 0;
			}
			else if (string.Equals(stringConditions, "2"))
			{
				cboSubResident.SelectedIndex = 1;
			}
			else if (string.Equals(stringConditions, "8"))
			{
				cboSubResident.SelectedIndex = 2;
			}
			else if (string.Equals(stringConditions, "9"))
			{
				cboSubResident.SelectedIndex = 3;
			}
			else if (string.Equals(stringConditions, "5"))
			{
				cboSubResident.SelectedIndex = 0;
			}
			else if (string.Equals(stringConditions, "3"))
			{
				cboSubResident.SelectedIndex = 0;
			}
			else if (string.Equals(stringConditions, "4"))
			{
				cboSubResident.SelectedIndex = 1;
			}
			else if (string.Equals(stringConditions, "6"))
			{
				cboSubResident.SelectedIndex = 2;
			}
			else if (string.Equals(stringConditions, "7"))
			{
				cboSubResident.SelectedIndex = 3;
			}
			// Each detail overwrites the same two controls, so only the last jurisdiction in the
			// list stays visible. The combo shows the country name, a hyphen and then the code.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr))
			{
				foreach (ITR2_26MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson item10 in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
				{
					cboNonResJuri.Text = TPITRMod1.GetCountryName(item10.JurisdictionResidence) + "-" + item10.JurisdictionResidence;
					txtNonResTIN.Text = item10.TIN;
				}
			}
			// The two stay-period values are shown as their plain string conversions.
			txtNonResPeriod.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
			txtNonResTIN2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);
			// Only "Y" gives "Yes"; null, empty or any other flag gives "No".
			cboBenefitUs115HFlg.Text = (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0) ? "Yes" : "No";
            if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
			{
				cboRep.Text ="Yes";
			}
			else
			{
				cboRep.Text = "No";
			}

			// The Portuguese civil code flag is examined only inside this block, so with no
			// AssesseeRep the civil code combo is not changed. Inside the block, a flag other than
			// "Y" or "N" also leaves the combo as it was.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep))
			{
				txtReprName.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				txtReprEmail.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID;
				txtReprMobile.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo);
				if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y", false) == 0)
				{
					cboCivilCode.Text = "Yes";
				}
				else if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A, "N", false) == 0)
				{
					cboCivilCode.Text = "No";
				}
			}
			cboDirector.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));
			// Director rows are written from row I, which is 0 here. The columns are company name,
			// type, PAN, share type and DIN.
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
			{
				foreach (ITR2_26MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson item11 in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
				{
					if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Count >= checked(sprDirector_Sheet1.RowCount - 1))
					{
						SheetView sheetView39 = sprDirector_Sheet1;
						sheetView39.RowCount += 1;
					}
					sprDirector_Sheet1.Cells[(int)I, 0].Value = item11.NameOfCompany;
					sprDirector_Sheet1.Cells[(int)I, 1].Value = item11.CompanyType;
					sprDirector_Sheet1.Cells[(int)I, 2].Text = item11.PAN;
					sprDirector_Sheet1.Cells[(int)I, 3].Value = item11.SharesTypes;
					sprDirector_Sheet1.Cells[(int)I, 4].Text = item11.DIN;
					I = (short)(I + 1);
				}
			}
			cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
			I = 0;
			if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
			{
				foreach (ITR2_26MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson item12 in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					// This uses the same growth rule as the clause iv grid, keeping one spare row
					// below the last written one.
					if (I >= checked(sprUnlisted_Sheet1.RowCount - 1))
					{
						SheetView sheetView41 = sprUnlisted_Sheet1;
						sheetView41.RowCount += 1;
					}
					sprUnlisted_Sheet1.Cells[(int)I, 0].Text = item12.NameOfCompany;
					// "D" and "F" become Domestic and Foreign; any other code leaves the type cell
					// unchanged.
					if (Operators.CompareString(item12.CompanyType, "D", false) == 0)
					{
						sprUnlisted_Sheet1.Cells[(int)I, 1].Value = "Domestic";
					}
					else if (Operators.CompareString(item12.CompanyType, "F", false) == 0)
					{
						sprUnlisted_Sheet1.Cells[(int)I, 1].Value = "Foreign";
					}
					sprUnlisted_Sheet1.Cells[(int)I, 2].Text = item12.PAN;
					sprUnlisted_Sheet1.Cells[(int)I, 3].Value = item12.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[(int)I, 4].Text = Conversions.ToString(item12.OpngBalCostOfAcquisition );
					sprUnlisted_Sheet1.Cells[(int)I, 5].Text = Conversions.ToString(item12.ShrAcqDurYrNumberOfShares);
					// The purchase date is reformatted only when non-empty, and null counts as
					// empty in this comparison.
					if (Operators.CompareString(item12.DateOfSubscrPurchase, "", false)  != 0)
					{
						sprUnlisted_Sheet1.Cells[(int)I, 6].Text = Strings.Format(Conversions.ToDate(item12.DateOfSubscrPurchase), "dd/MM/yyyy");
					}
					sprUnlisted_Sheet1.Cells[(int)I, 7].Text = Conversions.ToString(item12.FaceValuePerShare);
					sprUnlisted_Sheet1.Cells[(int)I, 8].Text = Conversions.ToString( item12.IssuePricePerShare);
					sprUnlisted_Sheet1.Cells[(int)I, 9].Text = Conversions.ToString(item12.PurchasePricePerShare);
					sprUnlisted_Sheet1.Cells[(int)I, 10].Text = Conversions.ToString(item12.ShrTrnfNumberOfShares);
					sprUnlisted_Sheet1.Cells[(int)I, 11].Text = Conversions.ToString(item12.ShrTrnfSaleConsideration);
					sprUnlisted_Sheet1.Cells[(int)I, 12].Text = Conversions.ToString( item12.ClsngBalNumberOfShares);
					sprUnlisted_Sheet1.Cells[(int)I, 13].Text = Conversions.ToString(item12.ClsngBalCostOfAcquisition);
					I = (short)(I + 1);
				}
			}
		}

		/// <summary>
		/// On every edit, the DTAA total is copied as text into the relief box, so both always show
		/// the same value.
		/// </summary>
		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			txtRelief90.Text = txtTotIncDTAAppl.Text;
		}
	#endregion

		/// <summary>
		/// On closing, reads the return file for the assessee's file number. The close itself is
		/// not cancelled here.
		/// </summary>
		private void frmITR2_FormClosing(object sender, FormClosingEventArgs e)
		{
			clsReturnFile objReturnFile = new clsReturnFile();
			// Requires dtAssesseeInfo to hold at least one row with a File_No column; only row 0
			// is used.
			objReturnFile.ReadFile(dtAssesseeInfo.Rows[index: 0]["File_No"].ToString());

		}
	}
}
