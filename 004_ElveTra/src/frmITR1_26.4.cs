/*
 * Builds an ITR-1 return as a tree of ITR1_26MainJson objects from this form's text boxes, combo
 * boxes and FarPoint sheets, serializes it with Json.NET and writes it to the path it is given.
 * The single method fills the tree in a fixed order: creation info, personal details, filing
 * status, income and deductions, the optional schedules, tax figures, bank accounts, verification
 * and preparer. Optional sections are created only when their sheet has rows or their total text
 * box holds a positive number, so those branches leave the property unset. Loops share the form
 * fields i and j as counters, and the flags blnSaveReturn and blnNewTaxRegime change what is
 * written. After the file is written, the return either stops with true or passes the file to
 * TPITRMod1.ConvertJSONToString, and any exception is logged and turns the result into false.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using System.Runtime.CompilerServices;

namespace ElveTra
{
public partial class frmITR1_26 : Form
{
	/// <summary>
	/// Fills the JSON tree from the form and writes it to streRF, which is also stored in filePath.
	/// Returns true only when blnSaveReturn is set and the write succeeded. When blnSaveReturn is
	/// false the file is handed to TPITRMod1.ConvertJSONToString and the result stays false even on
	/// success, so callers in that mode cannot use the result to detect failure. Any exception,
	/// such as a failed text-to-number conversion, is logged through ClsError and the method
	/// returns false. If the exception comes before File.WriteAllText, no file is written.
	/// </summary>
	private bool GenerateJson(string streRF)
	{
		// Starts as false. Only the save-mode branch after the write sets it to true, so every
		// other exit reports false.
		bool functionReturnValue = false;
		
		try {
			// The output path is stored on the form before any building starts, so filePath holds
			// streRF even if a later step throws.
			filePath = streRF;
			// Every nested section object must be created with new before its members are set. The
			// building below creates each parent before touching its children, and that order is
			// needed because every child sits on a property of an object created here.
			ITR1_26MainJson objJsonObj = new ITR1_26MainJson();
			objJsonObj.ITR = new ITR1_26MainJson.ITRJson();
			objJsonObj.ITR.ITR1 = new ITR1_26MainJson.ITRJson.ITR1Json();
			objJsonObj.ITR.ITR1.CreationInfo = new ITR1_26MainJson.ITRJson.CreationinfoJson();
			// Application.ProductVersion comes from the running assembly's version attributes, so
			// the version written here changes whenever the executable's version changes.
			objJsonObj.ITR.ITR1.CreationInfo.SWVersionNo = System.Windows.Forms.Application.ProductVersion.ToString();
			objJsonObj.ITR.ITR1.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
			objJsonObj.ITR.ITR1.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
			// Strings.Format with "yyyy-MM-dd" writes the current local date as year, month and
			// day, each padded, whatever the machine's regional date format is.
			objJsonObj.ITR.ITR1.CreationInfo.JSONCreationDate = (Strings.Format(DateAndTime.Now, "yyyy-MM-dd"));
			
			if ((Strings.Trim(txtIntermediaryCity.Text) ?? "") != (""))
			{
				objJsonObj.ITR.ITR1.CreationInfo.IntermediaryCity = Strings.Trim(txtCity.Text);
			}
			// The digest is written as a fixed hyphen. Nothing in this method computes a value for
			// it.
			objJsonObj.ITR.ITR1.CreationInfo.Digest = "-";
			
			objJsonObj.ITR.ITR1.Form_ITR1 = new ITR1_26MainJson.ITRJson.Form_ITR1Json();
			objJsonObj.ITR.ITR1.Form_ITR1.FormName = "ITR-1";
			// FormName and Description are constant text and do not depend on any input.
			objJsonObj.ITR.ITR1.Form_ITR1.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
			// Strings.Mid is 1-based, so this keeps the first four characters of TPITRMod1.strAY.
			// A value shorter than four characters is returned whole rather than padded.
			objJsonObj.ITR.ITR1.Form_ITR1.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
			
			objJsonObj.ITR.ITR1.PersonalInfo = new ITR1_26MainJson.ITRJson.PersonalinfoJson();
			objJsonObj.ITR.ITR1.PersonalInfo.AssesseeName = new ITR1_26MainJson.ITRJson.PersonalinfoJson.AssesseenameJson();
			// The three name parts are trimmed. PAN and the address lines below are copied exactly
			// as typed, including any leading or trailing spaces.
			objJsonObj.ITR.ITR1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(this.txtFirstName.Text);
			objJsonObj.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(this.txtMiddleName.Text);
			objJsonObj.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(this.txtLastName.Text);
			objJsonObj.ITR.ITR1.PersonalInfo.PAN = this.txtPAN.Text;
			objJsonObj.ITR.ITR1.PersonalInfo.Address = new ITR1_26MainJson.ITRJson.PersonalinfoJson.AddressJon();
			objJsonObj.ITR.ITR1.PersonalInfo.Address.ResidenceNo = this.txtAddress1.Text;
			// ResidenceName is set only when the second address box is non-empty, so an empty box
			// leaves the property at its default.
			if ((this.txtAddress2.Text ?? "") != (""))
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.Address.ResidenceName = this.txtAddress2.Text;
			}
			objJsonObj.ITR.ITR1.PersonalInfo.Address.RoadOrStreet = this.txtAddress3.Text;
			objJsonObj.ITR.ITR1.PersonalInfo.Address.LocalityOrArea = this.txtAddress4.Text;
			objJsonObj.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict = this.txtCity.Text;
			objJsonObj.ITR.ITR1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(this.cboState.Text);
			objJsonObj.ITR.ITR1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(this.cboCountry.Text);
			// Conversion.Val reads the leading numeric part of the text and gives 0 for blank or
			// non-numeric text. A blank or zero PIN therefore leaves PinCode unset instead of
			// writing 0, and only a positive value reaches Conversions.ToInteger.
			if (Conversion.Val(this.txtPIN.Text) > 0)
			{
				objJsonObj.ITR.ITR1.PersonalInfo.Address.PinCode = Conversions.ToInteger(this.txtPIN.Text);
			}
			
			// ZipCode is kept as text but is written only when Val of it is non-zero. Val stops at
			// the first character that is not part of a number, so a code beginning with letters,
			// such as "AB123", gives 0 and is left out, while "12AB" gives 12 and is written as
			// typed.
			if (! (Conversion.Val(this.txtZipCode.Text) == 0))
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.Address.ZipCode = this.txtZipCode.Text;
			}
			// The mobile number is kept only when Val of the text is positive. Val skips embedded
			// spaces, so "12345 67890" becomes 1234567890 before rounding to a long.
			if (Conversion.Val(this.txtMobileNo1.Text) > 0)
			{
				
				// The mobile country code is the fixed value 91. It does not depend on the country
				// chosen in cboCountry.
				objJsonObj.ITR.ITR1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
				objJsonObj.ITR.ITR1.PersonalInfo.Address.MobileNo = (long) (Math.Round(Conversion.Val(this.txtMobileNo1.Text)));
			}
			objJsonObj.ITR.ITR1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(this.txtEmail.Text);
			
			// Operators.CompareString with false as the third argument is a binary, case-sensitive
			// comparison. Only the exact text "Yes" gives "Y", and "yes" or a blank combo gives
			// "N". The same Yes/No pattern is used for every flag below.
			objJsonObj.ITR.ITR1.PersonalInfo.SecondaryAdd = Convert.ToString((Conversions.ToString((Interaction.IIf((Operators.CompareString(this.cboSecAdd.Text, "Yes", false) == 0), "Y", "N")))));
			
			// AlternateAddress is always created, so it is present in the JSON whichever branch
			// fills it.
			objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress = new ITR1_26MainJson.ITRJson.PersonalinfoJson.AlternateAddressJon();
			
			// When cboSecAdd is "Yes", the alternate address is filled from the primary address
			// boxes, state and country. Any other value fills it from the secondary boxes, the
			// combos suffixed 1, txtPIN1 and txtZipCode1.
			if (Operators.CompareString(this.cboSecAdd.Text, "Yes", false) == 0)
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceNo = this.txtAddress1.Text;
				
				if ((this.txtSecAddress2.Text ?? "") != (""))
				{
					
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceName = this.txtAddress2.Text;
				}
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.RoadOrStreet = this.txtAddress3.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.LocalityOrArea = this.txtAddress4.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict = this.txtCity.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.StateCode = TPITRMod1.EncodeState(this.cboState.Text);
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.CountryCode = TPITRMod1.GetCountryCode(this.cboCountry.Text);
				// Same PIN and ZIP rules as the primary address: a PIN is written only when Val is
				// positive, and a ZIP only when Val is non-zero.
				if (Conversion.Val(this.txtPIN.Text) > 0)
				{
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.PinCode = Conversions.ToInteger(this.txtPIN.Text);
				}
				
				if (! (Conversion.Val(this.txtZipCode.Text) == 0))
				{
					
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ZipCode = this.txtZipCode.Text;
				}
			}
			else
			{
				
				// Secondary-address branch: each line comes from its own Sec text box, and state
				// and country go through the same EncodeState and GetCountryCode helpers as the
				// primary address.
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceNo = this.txtSecAddress1.Text;
				if ((this.txtSecAddress2.Text ?? "") != (""))
				{
					
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ResidenceName = this.txtSecAddress2.Text;
				}
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.RoadOrStreet = this.txtSecAddress3.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.LocalityOrArea = this.txtSecAddress4.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict = this.txtCity1.Text;
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.StateCode = TPITRMod1.EncodeState(this.cboState1.Text);
				objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.CountryCode = TPITRMod1.GetCountryCode(this.cboCountry1.Text);
				// PIN1 and ZipCode1 follow the same Val guards as the primary address, so blank
				// secondary codes are left unset.
				if (Conversion.Val(this.txtPIN1.Text) > 0)
				{
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.PinCode = Conversions.ToInteger(this.txtPIN1.Text);
				}
				if (! (Conversion.Val(this.txtZipCode1.Text) == 0))
				{
					
					objJsonObj.ITR.ITR1.PersonalInfo.AlternateAddress.ZipCode = this.txtZipCode1.Text;
				}
			}
			// The secondary mobile number and email are stored on the primary Address object, not
			// on AlternateAddress. The mobile uses the fixed country code 91 as a long.
			if (Conversion.Val(this.txtMobileNo2.Text) > 0)
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToLong("91");
				objJsonObj.ITR.ITR1.PersonalInfo.Address.MobileNoSec = (long) (Math.Round(Conversion.Val(this.txtMobileNo2.Text)));
			}
			objJsonObj.ITR.ITR1.PersonalInfo.Address.EmailAddressSec = TPITRMod1.TrimSpaces(this.txtEmail1.Text);
			// Information.IsDate checks the text first so that Conversions.ToDate cannot throw on
			// an incomplete masked date. An unparseable DOB leaves the field unset. Day and month
			// order follow the machine's current culture when the text is parsed.
			if (Information.IsDate(this.mskDOB.Text))
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(this.mskDOB.Text), "yyyy-MM-dd");
			}
			// A category of the form "label : CODE" gives the trimmed text after the first colon,
			// for example "X : GOV" gives "GOV". Only index 1 is used, so any further colon
			// segments are dropped. A blank combo gives "NA", and non-blank text without a colon
			// leaves EmployerCategory unset.
			if (this.cboEmployerCategory.Text.Contains(":"))
			{
				
				var strArr1 = this.cboEmployerCategory.Text.Split(Conversions.ToChar(":"));
				objJsonObj.ITR.ITR1.PersonalInfo.EmployerCategory = Strings.Trim(strArr1[1]);
			}
			else if ((this.cboEmployerCategory.Text ?? "") == (""))
			{
				
				objJsonObj.ITR.ITR1.PersonalInfo.EmployerCategory = "NA";
			}
			
			objJsonObj.ITR.ITR1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(this.txtAadharNo.Text);
			
			objJsonObj.ITR.ITR1.FilingStatus = new ITR1_26MainJson.ITRJson.FilingstatusJson();
			// The return code combo holds text like "11-Something". Splitting on "-" and
			// converting index 0 gives 11. A blank combo leaves ReturnFileSec at its default. A
			// first segment that is not an integer makes Conversions.ToInteger throw, and the
			// catch block then ends the method with false.
			if ((this.cboReturnCode.Text ?? "") != (""))
			{
				
				var strArr2 = Strings.Split(this.cboReturnCode.Text, "-", -1, CompareMethod.Binary);
				objJsonObj.ITR.ITR1.FilingStatus.ReturnFileSec = Conversions.ToInteger(strArr2[0]);
			}
			
			
			// The opt-out and seventh-proviso flags are always written as "Y" or "N" using the
			// exact "Yes" comparison.
			objJsonObj.ITR.ITR1.FilingStatus.OptOutNewTaxRegime = Convert.ToString((Conversions.ToString((Interaction.IIf((Operators.CompareString(this.cboNewregmOUT.Text, "Yes", false) == 0), "Y", "N")))));
			objJsonObj.ITR.ITR1.FilingStatus.SeventhProvisio139 = Convert.ToString((Conversions.ToString((Interaction.IIf((Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0), "Y", "N")))));
			
			// The seventh-proviso details are written only when that combo is "Yes". Otherwise the
			// expense flags, amounts and clause (iv) list stay unset.
			if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
			{
				
				// Each expense flag is "Y" with its rounded amount when its combo is "Yes".
				// Otherwise the flag is "N" and the amount property is not touched.
				if (Operators.CompareString(this.cboTravelExpenses.Text, "Yes", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
					objJsonObj.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii = (long) (Math.Round(Conversion.Val(this.txtTravelExpenses.Text)));
				}
				else
				{
					
					objJsonObj.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
				}
				if (Operators.CompareString(this.cboElectric.Text, "Yes", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
					objJsonObj.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii = (long) (Math.Round(Conversion.Val(this.txtElectric.Text)));
				}
				else
				{
					
					objJsonObj.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
				}
				// The clause (iv) flag is written on its own. The detail list below depends only
				// on whether its sheet has rows, not on this flag.
				if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "Yes", false) == 0)
				{
					objJsonObj.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "Y";
				}
				else
				{
					objJsonObj.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "N";
				}
				
				// Rows 0 through NonEmptyRowCount - 1 are read: column 0 is the nature text and
				// column 1 the amount. The amount goes through Val and banker's rounding, so 2.5
				// becomes 2 and 3.5 becomes 4.
				if (this.sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
				{
					objJsonObj.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls = new List<ITR1_26MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
					
					// The loop counter is the form field this.i, which many loops in this method
					// share. The loops run one after another, so each starts again from its own
					// value.
					for (this.i = 0; this.i <= this.sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; this.i++)
					{
						ITR1_26MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson to26details = new ITR1_26MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
						to26details.clauseiv7provisio139iNature = (Conversions.ToString(this.sprclauseiv7provisio139iType_Sheet1.Cells[this.i, 0].Value));
						to26details.clauseiv7provisio139iAmount = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprclauseiv7provisio139iType_Sheet1.Cells[this.i, 1].Value))));
						objJsonObj.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.Add(to26details);
					}
				}
			}

			// The receipt and notice numbers are copied as typed, even when empty. Only the three
			// dates below are guarded by IsDate.
			objJsonObj.ITR.ITR1.FilingStatus.ReceiptNo = this.txtAcknowNo.Text;
			objJsonObj.ITR.ITR1.FilingStatus.NoticeNo = this.txtNoticeNumber.Text;
			// Each date is parsed with the current culture and reformatted as yyyy-MM-dd. Text
			// that IsDate rejects leaves the property unset instead of throwing.
			if (Information.IsDate(this.txtRetDate.Text))
			{
				
				objJsonObj.ITR.ITR1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(this.txtRetDate.Text), "yyyy-MM-dd");
			}
			if (Information.IsDate(this.mskNoticeDate.Text))
			{
				
				objJsonObj.ITR.ITR1.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(this.mskNoticeDate.Text), "yyyy-MM-dd");
			}
			if (Information.IsDate(this.cboITRDueDate.Text))
			{
				
				objJsonObj.ITR.ITR1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(this.cboITRDueDate.Text), "yyyy-MM-dd");
			}
			
			// The representative flag is always written. The AssesseeRep object is created only
			// when the flag is "Yes", so with "No" it remains unset.
			objJsonObj.ITR.ITR1.FilingStatus.AsseseeRepFlg = Convert.ToString((Conversions.ToString((Interaction.IIf((Operators.CompareString(this.cboRep.Text, "Yes", false) == 0), "Y", "N")))));
			if (Operators.CompareString(this.cboRep.Text, "Yes", false) == 0)
			{
				
				objJsonObj.ITR.ITR1.FilingStatus.AssesseeRep = new ITR1_26MainJson.ITRJson.AssesseeRepJson();
				objJsonObj.ITR.ITR1.FilingStatus.AssesseeRep.RepName = this.txtReprName.Text;
				
				objJsonObj.ITR.ITR1.FilingStatus.AssesseeRep.RepEmailID = this.txtReprEmail.Text;
				// The country code and mobile number of the representative go through Val, so a
				// blank box gives 0. Leading digits are kept: "91-x" gives 91.
				objJsonObj.ITR.ITR1.FilingStatus.AssesseeRep.CountryCodeRepMobileNo = (long) (Math.Round(Conversion.Val(this.txtRepCode.Text)));
				objJsonObj.ITR.ITR1.FilingStatus.AssesseeRep.RepMobileNo = (long) (Math.Round(Conversion.Val(this.txtReprMobile.Text)));
			}
		
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson();
			// GrossSalary adds the three unrounded Val results and rounds the sum once, while the
			// three parts below are each rounded on their own. Because Math.Round rounds halves to
			// even, 100.5 + 100.5 gives a gross of 201, but each part rounds to 100, so the parts
			// total 200.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary = (long) (Math.Round(Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalPer.Text) + Conversion.Val(this.txtSalLieu.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.Salary = (long) (Math.Round(Conversion.Val(this.txtSal.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue = (long) (Math.Round(Conversion.Val(this.txtSalPer.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary = (long) (Math.Round(Conversion.Val(this.txtSalLieu.Text)));
			
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10 = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon();
			// The exempt allowance total comes from the summary text box. It is not summed from
			// the detail rows below, so the two can differ if the box is out of step with the
			// sheet.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = (long) (Math.Round(Conversion.Val(this.txtSalAllow.Text)));
			if (this.sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>();
				
				for (this.i = 0; this.i <= this.sprSalAllowance_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType to26details = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType();
					
					// The nature description is set only when column 0 starts with "Sec" or
					// "Exempt" (case-sensitive). Otherwise the row is still added, with only its
					// amount from column 2. The single | evaluates both StartsWith calls.
					if (this.sprSalAllowance_Sheet1.Cells[this.i, 0].Text.StartsWith("Sec") | this.sprSalAllowance_Sheet1.Cells[this.i, 0].Text.StartsWith("Exempt"))
					{
						to26details.SalNatureDesc = Convert.ToString((Conversions.ToString(this.sprSalAllowance_Sheet1.Cells[this.i, 0].Value)));
					}
					to26details.SalOthAmount = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalAllowance_Sheet1.Cells[this.i, 2].Value))));
					objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(to26details);
				}
			}
			
			// These salary figures are taken from the form's own result boxes. DeductionUs16 adds
			// the unrounded 16(ia), 16(ii) and 16(iii) values and then rounds, like GrossSalary.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.NetSalary = (long) (Math.Round(Conversion.Val(this.txtSalNet.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16 = (long) (Math.Round(Conversion.Val(this.txtSal16iaDed.Text) + Conversion.Val(this.txtSal16iiDed.Text) + Conversion.Val(this.txtSal16iiiDed.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia = (long) (Math.Round(Conversion.Val(this.txtSal16iaDed.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii = (long) (Math.Round(Conversion.Val(this.txtSal16iiDed.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii = (long) (Math.Round(Conversion.Val(this.txtSal16iiiDed.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal = (long) (Math.Round(Conversion.Val(this.txtSalIncome.Text)));
			
			// The whole house-property section depends on txtHousePropIncome being non-empty text.
			// "0" counts as non-empty, so a zero income still lists the property columns. A blank
			// box skips the section, including TotalIncomeChargeableUnHP.
			if ((this.txtHousePropIncome.Text ?? "") != (""))
			{
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.PropertyDetails = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson>();
				
				// This sheet is column-oriented: each column from 1 to ColumnCount - 1 is one
				// property, and the rows hold its fields. Column 0 is never read, and the column
				// index becomes HPSNo and the key used to match co-owner, tenant and loan rows.
				for (this.i = 1; this.i <= this.sprHouseProperty_Sheet1.ColumnCount - 1; this.i++)
				{
					// A property column is exported if any of these is present: address text (row
					// 0), city (row 1) or state (row 2), or a non-zero annual value (row 9),
					// unrealised rent (row 10), local taxes (row 11) or interest (row 16). Any
					// other column, such as one holding only a PIN, is skipped, and the next
					// exported column keeps its own index as HPSNo.
					if ((this.sprHouseProperty_Sheet1.Cells[0, this.i].Text ?? "") != ("") | (this.sprHouseProperty_Sheet1.Cells[1, this.i].Text ?? "") != ("") | (this.sprHouseProperty_Sheet1.Cells[2, this.i].Text ?? "") != ("") | !(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, this.i].Value)) == 0) | !(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, this.i].Value)) == 0) | !(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, this.i].Value)) == 0) | !(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, this.i].Value)) == 0))
					{
						ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson to26details = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson();
						to26details.HPSNo = Convert.ToInt32(Conversions.ToString(this.i));
						to26details.AddressDetailWithZipCode = new ITR1_26MainJson.ITRJson.AddressDetailWithZipCodeJson();
						to26details.AddressDetailWithZipCode.AddrDetail = this.sprHouseProperty_Sheet1.Cells[0, this.i].Text.Trim();
						to26details.AddressDetailWithZipCode.CityOrTownOrDistrict = this.sprHouseProperty_Sheet1.Cells[1, this.i].Text.Trim();
				
						to26details.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(this.sprHouseProperty_Sheet1.Cells[2, this.i].Text);
				
						// State text "FOREIGN" (exact case) takes the country code from row 20
						// after the first hyphen and trims it, so "Name - 12" gives "12". Without
						// a hyphen the code is an empty string. A non-blank row 21 is the ZIP. Any
						// other state gives country "91" and a PIN from row 3 through Val.
						if (Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[2, this.i].Text, "FOREIGN", false) == 0)
						{
					
							if (this.sprHouseProperty_Sheet1.Cells[20, this.i].Text.Contains("-"))
							{
						
								var strArr3 = this.sprHouseProperty_Sheet1.Cells[20, this.i].Text.Split(Conversions.ToChar("-"));
								to26details.AddressDetailWithZipCode.CountryCode = Strings.Trim(strArr3[1]);
							}
							else
							{
						
								to26details.AddressDetailWithZipCode.CountryCode = "";
							}
						
							if ((this.sprHouseProperty_Sheet1.Cells[21, this.i].Text ?? "") != (""))
							{
							
								to26details.AddressDetailWithZipCode.ZipCode = this.sprHouseProperty_Sheet1.Cells[21, this.i].Text;
							}
						}
						else
						{
						
							to26details.AddressDetailWithZipCode.CountryCode = "91";
							if ((this.sprHouseProperty_Sheet1.Cells[3, this.i].Text ?? "") != (""))
							{
								to26details.AddressDetailWithZipCode.PinCode = (long) (Math.Round(Conversion.Val(this.sprHouseProperty_Sheet1.Cells[3, this.i].Text)));
							}
						}
						// A blank owner cell (row 22) gives "SE". Otherwise the cell's Value, not
						// its displayed Text, is converted to string, so a combo cell stores
						// whatever its Value holds. Interaction.IIf evaluates both choices before
						// picking one.
						to26details.PropertyOwner = (Conversions.ToString((Interaction.IIf((Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[22, this.i].Text, "", false) == 0), "SE", RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[22, this.i].Value)))));
						to26details.PropertyOwnerOther = this.sprHouseProperty_Sheet1.Cells[23, this.i].Text;
						
						// Row 4 is compared as an object with "True" using VB comparison rules. A
						// match writes "YES", and anything else, including an empty cell, writes
						// "NO".
						if (Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, this.i].Value, "True", false))
						{
							to26details.PropCoOwnedFlg = "YES";
						}
						else
						{
							to26details.PropCoOwnedFlg = "NO";
						}
						
						// Row 5 holds the share as a fraction, which is scaled to a percentage and
						// rounded to two decimals. 0.5 gives 50, 1 gives exactly 100, and 0.33333
						// gives 33.33.
						if (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[5, this.i].Value)) * 100, 2) == 100)
						{
							to26details.AsseseeShareProperty = 100;
						}
						else
						{
							to26details.AsseseeShareProperty = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[5, this.i].Value)) * 100, 2);
						}
						
						// The whole co-owner sheet is scanned for every exported property. A row
						// belongs to property column i when Val of its column 0 equals i, so a row
						// holding 2 attaches only to the property in column 2. CoOwnersSNo is that
						// property index, not a running count.
						if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							to26details.CoOwners = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson>();
							
							for (this.j = 0; this.j <= this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; this.j++)
							{
								if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 0].Value)) == Conversions.ToDouble(this.i))
								{
									
									ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson CoOwnersTypeDtls = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.CoOwnersJson();
									CoOwnersTypeDtls.CoOwnersSNo = Conversions.ToInteger(RuntimeHelpers.GetObjectValue(this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 0].Value));
									CoOwnersTypeDtls.NameCoOwner = this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 1].Text.Trim();
					
									// PAN and Aadhaar of a co-owner are set only when their cells
									// are non-blank, and the share in column 4 is passed through
									// Val without rounding.
									if ((this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 2].Text ?? "") != (""))
									{
						
										CoOwnersTypeDtls.PAN_CoOwner = this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 2].Text.Trim();
									}
							
									if ((this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 3].Text ?? "") != (""))
									{
								
										CoOwnersTypeDtls.Aadhaar_CoOwner = this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 3].Text.Trim();
									}
									CoOwnersTypeDtls.PercentShareProperty = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2CoOwnerProp_Sheet1.Cells[this.j, 4].Value));
									to26details.CoOwners.Add(CoOwnersTypeDtls);
								}
							}
						}
						
						// Row 6 must be exactly "Self-Occupied" for "S" or "Deemed let out" for
						// "D". Any other text, including an empty cell, gives "L".
						if (Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[6, this.i].Text, "Self-Occupied", false) == 0)
						{
							
							to26details.ifLetOut = "S";
						}
						else if (Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[6, this.i].Text, "Deemed let out", false) == 0)
						{
				
							to26details.ifLetOut = "D";
						}
						else
						{
							
							to26details.ifLetOut = "L";
						}
			
						if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							short TenantSno = 0;
							to26details.TenantDetails = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson>();
					
							for (this.j = 0; this.j <= this.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; this.j++)
							{
								if (Conversions.ToDouble(this.sprTenantDetails_Sheet1.Cells[this.j, 0].Text) == this.i)
								{
							
									ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson TenantDetails = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.TenantDetailsJson();
									TenantDetails.TenantSNo = Conversions.ToInteger(Convert.ToString(TenantSno + 1));
									TenantDetails.NameofTenant = this.sprTenantDetails_Sheet1.Cells[this.j, 1].Text.Trim();
									// Identifiers are kept only at their exact raw lengths: 10
									// characters for the tenant PAN and PAN/TAN, and 12 for
									// Aadhaar. The length is checked before trimming, so a padded
									// value fails the check.
									if (Strings.Len(this.sprTenantDetails_Sheet1.Cells[this.j, 2].Text) == 10)
									{
										TenantDetails.PANofTenant = this.sprTenantDetails_Sheet1.Cells[this.j, 2].Text.Trim();
									}
									if (Strings.Len(this.sprTenantDetails_Sheet1.Cells[this.j, 3].Text) == 12)
									{
										TenantDetails.AadhaarofTenant = this.sprTenantDetails_Sheet1.Cells[this.j, 3].Text.Trim();
									}
									if (Strings.Len(this.sprTenantDetails_Sheet1.Cells[this.j, 4].Text) == 10)
									{
										TenantDetails.PANTANofTenant = this.sprTenantDetails_Sheet1.Cells[this.j, 4].Text.Trim();
									}
									to26details.TenantDetails.Add(TenantDetails);
									TenantSno = Convert.ToInt16(TenantSno + 1);
								}
							}
						}
						
						
						to26details.Rentdetails = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson();
						
						// The rent figures come from rows 9 through 19 of the property's column,
						// each through Val and banker's rounding. The subtotals in rows 12, 13,
						// 15, 17 and 19 are copied as the sheet shows them, not recomputed here.
						ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson RentDetails = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.PropertyDetailsJson.RentdetailsJson();
						RentDetails.AnnualLetableValue = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, this.i].Value))));
						RentDetails.RentNotRealized = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, this.i].Value))));
						RentDetails.LocalTaxes = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, this.i].Value))));
						RentDetails.TotalUnrealizedAndTax = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[12, this.i].Value))));
						RentDetails.BalanceALV = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, this.i].Value))));
						RentDetails.AnnualOfPropOwned = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, this.i].Value))));
						RentDetails.ThirtyPercentOfBalance = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[15, this.i].Value))));
						RentDetails.IntOnBorwCap = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, this.i].Value))));
						RentDetails.TotalDeduct = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[17, this.i].Value))));
						RentDetails.ArrearsUnrealizedRentRcvd = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[18, this.i].Value))));
						RentDetails.IncomeOfHP = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[19, this.i].Value))));
						
						// The 24B object is created for every property whenever the loan sheet has
						// any row at all. If no loan row matches this property, the property gets
						// an empty Section24BDtls list and a total of 0.
						if (this.sprHPInterest_Sheet1.NonEmptyRowCount > 0)
						{
							
							
							RentDetails.Section24B = new ITR1_26MainJson.ITRJson.ScheduleUs24BJSon();
							RentDetails.Section24B.Section24BDtls = new List<ITR1_26MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
							
							double data = 0;
							
							for (this.j = 0; this.j <= this.sprHPInterest_Sheet1.NonEmptyRowCount - 1; this.j++)
							{
								// A loan row matches when its column 0 text equals the property
								// index as a string, so "2" matches column 2 but " 2" or "2.0"
								// does not.
								if ((this.sprHPInterest_Sheet1.Cells[this.j, 0].Text ?? "") == (Conversions.ToString(this.i)))
								{
									
									ITR1_26MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson Sec24BDtls = new ITR1_26MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
									Sec24BDtls.LoanTknFrom = Conversions.ToString(this.sprHPInterest_Sheet1.Cells[this.j, 1].Value);
									Sec24BDtls.BankOrInstnName = Strings.Trim(this.sprHPInterest_Sheet1.Cells[this.j, 2].Text);
									Sec24BDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprHPInterest_Sheet1.Cells[this.j, 3].Text);
									if (Information.IsDate(this.sprHPInterest_Sheet1.Cells[this.j, 4].Text))
									{
								
										Sec24BDtls.DateofLoan = Strings.Format(Conversions.ToDate(this.sprHPInterest_Sheet1.Cells[this.j, 4].Text), "yyyy-MM-dd");
									}
									Sec24BDtls.TotalLoanAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHPInterest_Sheet1.Cells[this.j, 5].Value))));
									Sec24BDtls.LoanOutstndngAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHPInterest_Sheet1.Cells[this.j, 6].Value))));
									Sec24BDtls.InterestUs24B = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHPInterest_Sheet1.Cells[this.j, 7].Value))));
									// The running total adds the unrounded Val of column 7 and is
									// rounded once after the loop. Two rows of 100.4 therefore
									// give a total of 201, while each row's InterestUs24B is 100.
									data += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHPInterest_Sheet1.Cells[this.j, 7].Value));
									RentDetails.Section24B.Section24BDtls.Add(Sec24BDtls);
								}
							}
					
							RentDetails.Section24B.TotalInterestUs24B = (long) (Math.Round(data));
						}
						
						
						// The property keeps the RentDetails object filled above, and is then
						// added to the list as the final step for this column.
						to26details.Rentdetails = RentDetails;
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.PropertyDetails.Add(to26details);
					}
				}
				
				// The chargeable total comes from txtHousePropIncome rather than from the
				// IncomeOfHP values of the listed properties.
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeChargeableUnHP = (long) (Math.Round(Conversion.Val(this.txtHousePropIncome.Text)));
			}
			// The other-sources total is always written, even when the detail sheet is empty.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc = (long) (Math.Round(Conversion.Val(this.txtOtherIncome.Text)));
			
			if (this.sprOS_Sheet1.NonEmptyRowCount > 0)
			{
			
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.OthersInc = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson();
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>();
				
				for (this.i = 0; this.i <= this.sprOS_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					
					ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson OtherInc = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson();
					
					// Any code other than "OTH" is written as the nature. For "OTH" the free text
					// in column 1 becomes OthSrcOthNatOfInc. The comparison uses VB object rules
					// on the cell's Value.
					if (Operators.ConditionalCompareObjectNotEqual(this.sprOS_Sheet1.Cells[this.i, 0].Value, "OTH", false))
					{
						
						OtherInc.OthSrcNatureDesc = Convert.ToString((Conversions.ToString(this.sprOS_Sheet1.Cells[this.i, 0].Value)));
					}
					else
					{
						OtherInc.OthSrcNatureDesc = "OTH";
						OtherInc.OthSrcOthNatOfInc = this.sprOS_Sheet1.Cells[this.i, 1].Text;
					}

					OtherInc.OthSrcOthAmount = (long)(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS_Sheet1.Cells[this.i, 2].Value))));

					// The row is added to the list before its dividend breakdown is attached
					// below, so a change after this point alters the same row object held in the
					// list.
					objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(OtherInc);
					
					
					// Every "DIV" row takes its five accrual amounts from row 0 of sprOSAccruDtls,
					// columns 1 to 5, so more than one DIV row would carry the same breakdown.
					if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[this.i, 0].Value, "DIV", false))
					{
						OtherInc.DividendInc = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson();
						OtherInc.DividendInc.DateRange = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson.DaterangeJSon();
						OtherInc.DividendInc.DateRange.Upto15Of6 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
						OtherInc.DividendInc.DateRange.Upto15Of9 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
						OtherInc.DividendInc.DateRange.Up16Of9To15Of12 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
						OtherInc.DividendInc.DateRange.Up16Of12To15Of3 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
						OtherInc.DividendInc.DateRange.Up16Of3To31Of3 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));
					}
				}
			}
			// These totals come from the form's computed boxes. The two gross-total fields are
			// written separately, one with the 112A capital gain included and one without.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia = (long) (Math.Round(Conversion.Val(this.txtDed57iia.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome = (long) (Math.Round(Conversion.Val(this.txtGrossTotalIncome.Text)));
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A = (long) (Math.Round(Conversion.Val(this.txtGrossTotalIncomeinLTCG112a.Text)));
			// The claimed-deduction object is always created, even when no deduction rows exist,
			// so it is present with only its total set.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson();
		 
			// First pass over the deduction sheet: column 0 holds the section code, matched
			// exactly and case-sensitively, and column 1 the claimed amount. Codes not listed here
			// are ignored. If a code appears on two rows, the later row's value replaces the
			// earlier one.
			for (this.i = 0; this.i <= this.sprDeduction_Sheet1.NonEmptyRowCount - 1; this.i++)
			{
			
				if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") != ("") )
				{
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80C"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
							
						// The 80CCC pension-fund list is built only when a row coded 80CCC exists
						// and the fund sheet has rows. Its amounts use Val of the cell Text rather
						// than Value.
						if (this.spr80cccPensionfund_Sheet1.NonEmptyRowCount > 0)
						{
							objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PensionContribution80CCC = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson>();
					
							// This loop declares its own short i, which hides the field this.i
							// inside the loop. The outer deduction loop's this.i therefore keeps
							// its position while the fund rows are read.
							for (short colcnt = Convert.ToInt16(this.spr80cccPensionfund_Sheet1.NonEmptyRowCount - 1), i = 0; i <= colcnt; i++)
							{
								ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson PensionContFund = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PensionContributionFundJson();
								PensionContFund.TypeofIdentifier = (this.spr80cccPensionfund_Sheet1.Cells[i, 0].Text);
								PensionContFund.NameofIdentifier = (this.spr80cccPensionfund_Sheet1.Cells[i, 1].Text);
								PensionContFund.Amount = (long) (Math.Round(Conversion.Val(this.spr80cccPensionfund_Sheet1.Cells[i, 2].Text)));
								objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PensionContribution80CCC.Add(PensionContFund);
							}
						}
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCDEmployeeOrSE"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCD1B"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCDEmployer"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80D"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80DD"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80DDB"))
					{
						// 80DDB also stores a user type converted by TPITRMod1.get80DDBUserTypeInt
						// from the trimmed column 3 text, and the disease name from column 4's
						// Value.
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(this.sprDeduction_Sheet1.Cells[this.i, 3].Text));
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Convert.ToString((Conversions.ToString(this.sprDeduction_Sheet1.Cells[this.i, 4].Value)));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80E"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EE"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80G"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GG"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
						// 80GG also copies the acknowledgement number from column 3 as typed.
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = this.sprDeduction_Sheet1.Cells[this.i, 3].Text;
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80U"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80TTA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80TTB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCH"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 1].Value))));
					}
				}
			}
			// The claimed total is taken from txtDeduction and is not the sum of the section
			// fields set in the loop.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = (long) (Math.Round(Conversion.Val(this.txtDeduction.Text)));
		
		
			// PRAN rows are read from column 0 of their sheet into a list that is created only
			// when the sheet has rows. The loop uses a local short counter like the fund loop.
			if (this.sprPRANNo_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANDtls = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson>();
				
				for (short colcnt = Convert.ToInt16(this.sprPRANNo_Sheet1.NonEmptyRowCount - 1), i = 0; i <= colcnt; i++)
				{
					ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson PRANdetails = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson.PRANDtlsJson();
					PRANdetails.PRANNum = (this.sprPRANNo_Sheet1.Cells[i, 0].Text);
					objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANDtls.Add(PRANdetails);
				}
			}
			// The allowed-deduction object is always created.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.DeductundchapviaJson();
       
			// Second pass over the same rows, with the same exact-code matching, reads column 2
			// instead of column 1. Column 1 is the claimed figure and column 2 the allowed one, so
			// the two objects differ only in that column.
			for (this.i = 0; this.i <= this.sprDeduction_Sheet1.NonEmptyRowCount - 1; this.i++)
			{
				
				if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") != ("") )
				{
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80C"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC = 
						(long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue
						(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCDEmployeeOrSE"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCD1B"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCDEmployer"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80D"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80DD"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80DDB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80E"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EE"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80EEB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80G"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GG"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80GGC"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80U"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80TTA"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80TTB"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
					if ((this.sprDeduction_Sheet1.Cells[this.i, 0].Text ?? "") == ("80CCH"))
					{
						objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[this.i, 2].Value))));
					}
				}
			}
			// The allowed total comes from txtTotalDeduction, separate from the claimed total in
			// txtDeduction. TotalIncome is also copied from its result box.
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = (long) (Math.Round(Conversion.Val(this.txtTotalDeduction.Text)));
		
			objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome = (long) (Math.Round(Conversion.Val(this.txtTotalIncome.Text)));
			
			
			// Each exempt-income row maps columns 0 to 3 to category, sub-category, amount and
			// description, using Value so combo cells give their stored value. The section total
			// comes from txtExemptOth.
			if (this.sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
			{
				
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10 = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json();
				
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls = new List<ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>();
				
				for (this.i = 0; this.i <= this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson ExIncomeAgr = new ITR1_26MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson();
					ExIncomeAgr.Category = Conversions.ToString(this.sprExemptIncome_Sheet1.Cells[this.i, 0].Value);
					ExIncomeAgr.SubCategory = Conversions.ToString(this.sprExemptIncome_Sheet1.Cells[this.i, 1].Value);
					ExIncomeAgr.OthAmount = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprExemptIncome_Sheet1.Cells[this.i, 2].Value))));
					ExIncomeAgr.Description = Conversions.ToString(this.sprExemptIncome_Sheet1.Cells[this.i, 3].Value);
					objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.Add(ExIncomeAgr);
				}
				objJsonObj.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total = (long) (Math.Round(Conversion.Val(this.txtExemptOth.Text)));
			}
			
			// The 112A block is created when either sale consideration or cost is positive, so a
			// cost-only entry still writes it. The single | evaluates both Val calls.
			if (Conversion.Val(this.txtCGSale.Text) > 0 | Conversion.Val(this.txtCGCost.Text) > 0)
			{
				objJsonObj.ITR.ITR1.LTCG112A = new ITR1_26MainJson.ITRJson.LTCG112AJSon();
				objJsonObj.ITR.ITR1.LTCG112A.TotSaleCnsdrn = (long) (Math.Round(Conversion.Val(this.txtCGSale.Text)));
				objJsonObj.ITR.ITR1.LTCG112A.TotCstAcqisn = (long) (Math.Round(Conversion.Val(this.txtCGCost.Text)));
				objJsonObj.ITR.ITR1.LTCG112A.LongCap112A = (long) (Math.Round(Conversion.Val(this.txtLTCG112A.Text)));
			}
			
			// Every tax-computation and interest figure is copied from a result box already on the
			// form. Nothing is recalculated here, so the JSON matches what the form last computed.
			objJsonObj.ITR.ITR1.ITR1_TaxComputation = new ITR1_26MainJson.ITRJson.ITR1_TaxcomputationJSon();
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable = (long) (Math.Round(Conversion.Val(this.txtTaxPayableIncome.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.Rebate87A = (long) (Math.Round(Conversion.Val(this.txt87A.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate = (long) (Math.Round(Conversion.Val(this.txtTaxPayableAfterRebate.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.EducationCess = (long) (Math.Round(Conversion.Val(this.txtEducationCess.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability = (long) (Math.Round(Conversion.Val(this.txtTaxPlusSCEduCess.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.Section89 = (long) (Math.Round(Conversion.Val(this.txtRelief89.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability = (long) (Math.Round(Conversion.Val(this.txtBalanceTaxPayable.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay = (long) (Math.Round(Conversion.Val(this.txtTotIntrstPayable.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.IntrstPay = new ITR1_26MainJson.ITRJson.ITR1_TaxcomputationJSon.IntrstpayJson();
			
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A = (long) (Math.Round(Conversion.Val(this.txtInterest234A.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B = (long) (Math.Round(Conversion.Val(this.txtInterest234B.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C = (long) (Math.Round(Conversion.Val(this.txtInterest234C.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F = (long) (Math.Round(Conversion.Val(this.txtInterest234F.Text)));
			objJsonObj.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay = (long) (Math.Round(Conversion.Val(this.txtTotTxplsIntrst.Text)));
			
			// Taxes paid, the balance payable and the refund are always written. Blank boxes
			// become 0 through Val.
			objJsonObj.ITR.ITR1.TaxPaid = new ITR1_26MainJson.ITRJson.TaxpaidJSon();
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid = new ITR1_26MainJson.ITRJson.TaxpaidJSon.TaxespaidJson();
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax = (long) (Math.Round(Conversion.Val(this.txtAdvTaxPaid.Text)));
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid.TDS = (long) (Math.Round(Conversion.Val(this.txtTDSPaid.Text)));
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid.TCS = (long) (Math.Round(Conversion.Val(this.txtTCSPaid.Text)));
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax = (long) (Math.Round(Conversion.Val(this.txtSATaxPaid.Text)));
			objJsonObj.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid = (long) (Math.Round(Conversion.Val(this.txtTotalTaxPaid.Text)));
			objJsonObj.ITR.ITR1.TaxPaid.BalTaxPayable = (long) (Math.Round(Conversion.Val(this.txtTaxPayable.Text)));
			objJsonObj.ITR.ITR1.Refund = new ITR1_26MainJson.ITRJson.RefundJSon();
			objJsonObj.ITR.ITR1.Refund.RefundDue = (long) (Math.Round(Conversion.Val(this.txtRefund.Text)));
			// The bank detail list is always created. With an empty sheet, rowcnt is -1 and the
			// loop does not run, so an empty list is written.
			objJsonObj.ITR.ITR1.Refund.BankAccountDtls = new ITR1_26MainJson.ITRJson.RefundJSon.BankaccountdtlsJson();
			objJsonObj.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR1_26MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>();
			
			
			for (short rowcnt = Convert.ToInt16(this.sprSchBA_Sheet1.NonEmptyRowCount - 1), i = 0; i <= rowcnt; i++)
			{
				ITR1_26MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson BankDetails = new ITR1_26MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson();
				// The IFSC is upper-cased with Strings.UCase, while the bank name and account
				// number are kept as typed. The account type comes from the cell's Value.
				BankDetails.IFSCCode = Strings.UCase(this.sprSchBA_Sheet1.Cells[i, 0].Text);
				BankDetails.BankName = this.sprSchBA_Sheet1.Cells[i, 1].Text;
				BankDetails.BankAccountNo = this.sprSchBA_Sheet1.Cells[i, 2].Text;
				BankDetails.AccountType = Conversions.ToString(this.sprSchBA_Sheet1.Cells[i, 3].Value);
				// UseForRefund is the string "true" or "false", not a boolean, and only an exact
				// "Yes" in column 4 gives "true".
				BankDetails.UseForRefund = (Conversions.ToString((Interaction.IIf((Operators.CompareString(this.sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", false) == 0), "true", "false"))));
				objJsonObj.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails.Add(BankDetails);
			}
			
			// Schedule80G is created when the overall donation total or eligible total is
			// positive. Each of the four donation sheets below adds its own sub-section only when
			// it has rows, so a positive total with empty sheets writes only the four overall
			// totals.
			if (Conversion.Val(this.txtTotalDonat80G.Text) > 0 | Conversion.Val(this.txtTotEligibleDonat80G.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80G = new ITR1_26MainJson.ITRJson.Schedule80gJSon();
				// The four donation sheets share one column layout: 0 name, 1 address, 2 city, 3
				// state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total, 10 eligible, 11
				// transaction reference, 12 IFSC. Amounts and PIN go through Val and rounding.
				if (this.spr80GA_Sheet1.NonEmptyRowCount > 0)
				{
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent = new ITR1_26MainJson.ITRJson.Schedule80gJSon.Don100percentJson();
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
					
					for (this.i = 0; this.i <= this.spr80GA_Sheet1.NonEmptyRowCount - 1; this.i++)
					{
						ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson CashDonation = new ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
						CashDonation.DoneeWithPanName = this.spr80GA_Sheet1.Cells[this.i, 0].Text;
						CashDonation.DoneePAN = this.spr80GA_Sheet1.Cells[this.i, 5].Text;
						CashDonation.ArnNbr = this.spr80GA_Sheet1.Cells[this.i, 6].Text;
						CashDonation.AddressDetail = new ITR1_26MainJson.ITRJson.AddressdetailJson();
						CashDonation.AddressDetail.AddrDetail = this.spr80GA_Sheet1.Cells[this.i, 1].Text;
						CashDonation.AddressDetail.CityOrTownOrDistrict = this.spr80GA_Sheet1.Cells[this.i, 2].Text;
						CashDonation.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GA_Sheet1.Cells[this.i, 3].Text);
						CashDonation.AddressDetail.PinCode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[this.i, 4].Value))));
						CashDonation.DonationAmtCash = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[this.i, 7].Value))));
						CashDonation.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[this.i, 8].Value))));
						CashDonation.DonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[this.i, 9].Value))));
						CashDonation.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[this.i, 10].Value))));
						CashDonation.TransactionRefNum = this.spr80GA_Sheet1.Cells[this.i, 11].Text;
						CashDonation.IFSCCode = this.spr80GA_Sheet1.Cells[this.i, 12].Text;
						objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Add(CashDonation);
					}
					
					// Each sub-section's totals come from its own four text boxes and are not
					// summed from its rows.
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash = (long) (Math.Round(Conversion.Val(this.txtCashDonationA.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long) (Math.Round(Conversion.Val(this.txtOthDonationA.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent = (long) (Math.Round(Conversion.Val(this.txtAmtDonationA.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent = (long) (Math.Round(Conversion.Val(this.txtELgAmtDonationA.Text)));
					
				}

				// Same layout and totals pattern as the previous sheet, written into the 50%
				// no-approval section.
				if (this.spr80GB_Sheet1.NonEmptyRowCount > 0)
				{
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd = new ITR1_26MainJson.ITRJson.Schedule80gJSon.Don50percentnoapprreqdJson();
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
					
					for (this.i = 0; this.i <= this.spr80GB_Sheet1.NonEmptyRowCount - 1; this.i++)
					{
						ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson HalfDonationNotApp = new ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
						HalfDonationNotApp.DoneeWithPanName = this.spr80GB_Sheet1.Cells[this.i, 0].Text;
						HalfDonationNotApp.DoneePAN = this.spr80GB_Sheet1.Cells[this.i, 5].Text;
						HalfDonationNotApp.ArnNbr = this.spr80GB_Sheet1.Cells[this.i, 6].Text;
						HalfDonationNotApp.AddressDetail = new ITR1_26MainJson.ITRJson.AddressdetailJson();
						HalfDonationNotApp.AddressDetail.AddrDetail = this.spr80GB_Sheet1.Cells[this.i, 1].Text;
						HalfDonationNotApp.AddressDetail.CityOrTownOrDistrict = this.spr80GB_Sheet1.Cells[this.i, 2].Text;
						HalfDonationNotApp.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GB_Sheet1.Cells[this.i, 3].Text);
						HalfDonationNotApp.AddressDetail.PinCode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[this.i, 4].Value))));
						HalfDonationNotApp.DonationAmtCash = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[this.i, 7].Value))));
						HalfDonationNotApp.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[this.i, 8].Value))));
						HalfDonationNotApp.DonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[this.i, 9].Value))));
						HalfDonationNotApp.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[this.i, 10].Value))));
						HalfDonationNotApp.TransactionRefNum = this.spr80GB_Sheet1.Cells[this.i, 11].Text;
						HalfDonationNotApp.IFSCCode = this.spr80GB_Sheet1.Cells[this.i, 12].Text;
						objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(HalfDonationNotApp);
					}
					
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long) (Math.Round(Conversion.Val(this.txtCashDonationB.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long) (Math.Round(Conversion.Val(this.txtOthDonationB.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long) (Math.Round(Conversion.Val(this.txtAmtDonationB.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = (long) (Math.Round(Conversion.Val(this.txtELgAmtDonationB.Text)));
				}
				// Same layout again, for the 100% approval-required section. The inner row check
				// repeats the outer one, so it never changes the result.
				if (this.spr80GC_Sheet1.NonEmptyRowCount > 0)
				{
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd = new ITR1_26MainJson.ITRJson.Schedule80gJSon.Don100percentapprreqdJson();
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
					if (this.spr80GC_Sheet1.NonEmptyRowCount > 0)
					{
						

						for (this.i = 0; this.i <= this.spr80GC_Sheet1.NonEmptyRowCount - 1; this.i++)
						{
					
							ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson FullDonation = new ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
							FullDonation.DoneeWithPanName = this.spr80GC_Sheet1.Cells[this.i, 0].Text;
							FullDonation.DoneePAN = this.spr80GC_Sheet1.Cells[this.i, 5].Text;
							FullDonation.ArnNbr = this.spr80GC_Sheet1.Cells[this.i, 6].Text;
							FullDonation.AddressDetail = new ITR1_26MainJson.ITRJson.AddressdetailJson();
							FullDonation.AddressDetail.AddrDetail = this.spr80GC_Sheet1.Cells[this.i, 1].Text;
							FullDonation.AddressDetail.CityOrTownOrDistrict = this.spr80GC_Sheet1.Cells[this.i, 2].Text;
							FullDonation.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GC_Sheet1.Cells[this.i, 3].Text);
							FullDonation.AddressDetail.PinCode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[this.i, 4].Value))));
							FullDonation.DonationAmtCash = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[this.i, 7].Value))));
							FullDonation.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[this.i, 8].Value))));
							FullDonation.DonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[this.i, 9].Value))));
							FullDonation.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[this.i, 10].Value))));
							FullDonation.TransactionRefNum = this.spr80GC_Sheet1.Cells[this.i, 11].Text;
							FullDonation.IFSCCode = this.spr80GC_Sheet1.Cells[this.i, 12].Text;
							objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(FullDonation);


						}
					}
					
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long) (Math.Round(Conversion.Val(this.txtCashDonationC.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long) (Math.Round(Conversion.Val(this.txtOthDonationC.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = (long) (Math.Round(Conversion.Val(this.txtAmtDonationC.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = (long) (Math.Round(Conversion.Val(this.txtELgAmtDonationC.Text)));
				}
				// Same layout for the 50% approval-required section. Its cash total is read from
				// txtCashDonationd with a lower-case d.
				if (this.spr80GD_Sheet1.NonEmptyRowCount > 0)
				{
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd = new ITR1_26MainJson.ITRJson.Schedule80gJSon.Don50percentapprreqdJson();
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
					if (this.spr80GD_Sheet1.NonEmptyRowCount > 0)
					{
						
						for (this.i = 0; this.i <= this.spr80GD_Sheet1.NonEmptyRowCount - 1; this.i++)
						{
							ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson HalfDonation = new ITR1_26MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
							HalfDonation.DoneeWithPanName = this.spr80GD_Sheet1.Cells[this.i, 0].Text;
							HalfDonation.DoneePAN = this.spr80GD_Sheet1.Cells[this.i, 5].Text;
							HalfDonation.ArnNbr = this.spr80GD_Sheet1.Cells[this.i, 6].Text;
							HalfDonation.AddressDetail = new ITR1_26MainJson.ITRJson.AddressdetailJson();
							HalfDonation.AddressDetail.AddrDetail = this.spr80GD_Sheet1.Cells[this.i, 1].Text;
							HalfDonation.AddressDetail.CityOrTownOrDistrict = this.spr80GD_Sheet1.Cells[this.i, 2].Text;
							HalfDonation.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GD_Sheet1.Cells[this.i, 3].Text);
							HalfDonation.AddressDetail.PinCode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[this.i, 4].Value))));
							HalfDonation.DonationAmtCash = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[this.i, 7].Value))));
							HalfDonation.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[this.i, 8].Value))));
							HalfDonation.DonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[this.i, 9].Value))));
							HalfDonation.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[this.i, 10].Value))));
							HalfDonation.TransactionRefNum = this.spr80GD_Sheet1.Cells[this.i, 11].Text;
							HalfDonation.IFSCCode = this.spr80GD_Sheet1.Cells[this.i, 12].Text;
							objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(HalfDonation);
						}
					}
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long) (Math.Round(Conversion.Val(this.txtCashDonationd.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long) (Math.Round(Conversion.Val(this.txtOthDonationD.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long) (Math.Round(Conversion.Val(this.txtAmtDonationD.Text)));
					objJsonObj.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = (long) (Math.Round(Conversion.Val(this.txtELgAmtDonationD.Text)));
				}
				// The four overall totals are written whenever the 80G block runs, even if none of
				// the sub-sheets had rows.
				objJsonObj.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash = (long) (Math.Round(Conversion.Val(this.txtTotalCashDonat80G.Text)));
				objJsonObj.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode = (long) (Math.Round(Conversion.Val(this.txtTotalOthDonat80G.Text)));
				objJsonObj.ITR.ITR1.Schedule80G.TotalDonationsUs80G = (long) (Math.Round(Conversion.Val(this.txtTotalDonat80G.Text)));
				objJsonObj.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G = (long) (Math.Round(Conversion.Val(this.txtTotEligibleDonat80G.Text)));
			}
			
			// The 80GGA column layout differs from 80G: 0 clause, 1 donee name, 2 to 5 address, 6
			// PAN, 7 cash, 8 other mode, 9 total, 10 eligible and 11 the cash date.
			if (this.spr80GGA_Sheet1.NonEmptyRowCount > 0)
			{
			
				objJsonObj.ITR.ITR1.Schedule80GGA = new ITR1_26MainJson.ITRJson.Schedule80ggaJSon();
				objJsonObj.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR1_26MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>();
				
				for (this.i = 0; this.i <= this.spr80GGA_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson DonationDetails = new ITR1_26MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson();
					DonationDetails.RelevantClauseUndrDedClaimed = Conversions.ToString(this.spr80GGA_Sheet1.Cells[this.i, 0].Value);
					DonationDetails.NameOfDonee = this.spr80GGA_Sheet1.Cells[this.i, 1].Text;
					DonationDetails.AddressDetail = new ITR1_26MainJson.ITRJson.AddressdetailJson();
					DonationDetails.AddressDetail.AddrDetail = this.spr80GGA_Sheet1.Cells[this.i, 2].Text;
					DonationDetails.AddressDetail.CityOrTownOrDistrict = this.spr80GGA_Sheet1.Cells[this.i, 3].Text;
					DonationDetails.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GGA_Sheet1.Cells[this.i, 4].Text);
					// The PIN is written only when the trimmed cell is non-blank. A blank PIN is
					// left unset instead of being written as 0.
					if ((Strings.Trim(this.spr80GGA_Sheet1.Cells[this.i, 5].Text) ?? "") != (""))
					{
						DonationDetails.AddressDetail.PinCode = (long) (Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[this.i, 5].Text)));
					}
					DonationDetails.DoneePAN = this.spr80GGA_Sheet1.Cells[this.i, 6].Text;
					DonationDetails.DonationAmtCash = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[this.i, 7].Value))));
					
					// The cash donation date from column 11 is written only when IsDate accepts
					// it, and is reformatted as yyyy-MM-dd.
					if (Information.IsDate(this.spr80GGA_Sheet1.Cells[this.i, 11].Text))
					{
						
						DonationDetails.DonationAmtCashDate = Strings.Format(Conversions.ToDate(this.spr80GGA_Sheet1.Cells[this.i, 11].Text), "yyyy-MM-dd");
					}
					DonationDetails.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[this.i, 8].Value))));
					DonationDetails.DonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[this.i, 9].Value))));
					DonationDetails.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GGA_Sheet1.Cells[this.i, 10].Value))));
					objJsonObj.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDetails);
				}
				
				objJsonObj.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA = (long) (Math.Round(Conversion.Val(this.txt80GGACash.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long) (Math.Round(Conversion.Val(this.txt80GGAOthMode.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA = (long) (Math.Round(Conversion.Val(this.txt80GGADonation.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long) (Math.Round(Conversion.Val(this.txt80GGAEligibleDon.Text)));
			}

			// Schedule80D is created when cboNewTaxRegime is exactly "No" or the opt-out combo is
			// exactly "Yes". In any other case the property stays unset.
			if (Operators.CompareString(this.cboNewTaxRegime.Text, "No", false) == 0 | Operators.CompareString(this.cboNewregmOUT.Text, "Yes", false) == 0)
			{
				objJsonObj.ITR.ITR1.Schedule80D = new ITR1_26MainJson.ITRJson.Schedule80dJSon();
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
				
				// The senior-citizen flag maps "Yes" to "Y" and "No" to "N", and any other text,
				// including blank, gives "S". The parents' flag below uses the same scheme with
				// "P".
				if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "Yes", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
				}
				else if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "No", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
				}
				else
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
				}
				
				// The self-and-family amounts are copied from their boxes through Val and
				// rounding. Blank boxes give 0 rather than leaving the fields out.
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = (long) (Math.Round(Conversion.Val(this.txtSelfAndFamily.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = (long) (Math.Round(Conversion.Val(this.txtHealthInsPremSlfFam.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = (long) (Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = (long) (Math.Round(Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = (long) (Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = (long) (Math.Round(Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text)));
				
				if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
				}
				else if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
				}
				else
				{
					
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
				}
				
				// The parents' amounts and the eligible deduction follow the same Val and rounding
				// pattern.
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = (long) (Math.Round(Conversion.Val(this.txtParents.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremParents.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = (long) (Math.Round(Conversion.Val(this.txtPrevHlthChckUpParents.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = (long) (Math.Round(Conversion.Val(this.txtParentsSeniorCitizen.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = (long) (Math.Round(Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = (long) (Math.Round(Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text)));
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = (long) (Math.Round(Conversion.Val(this.txtEligibleAmountOfDedn.Text)));
			}
			
			// The four insurance-detail blocks below write into
			// Schedule80D.Sec80DSelfFamSrCtznHealth, so they expect the regime check above to have
			// created that object. Each one starts only when its premium box is positive.
			if (Conversion.Val(this.txtHealthInsPremSlfFam.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamHIDtlsJson();
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
				
				// Policies are read from rows 0 to NonEmptyRowCount - 1 of the matching sheet:
				// insurer, policy number and an amount from the cell Text through Val.
				// TotalPayments repeats the premium box, not the sum of the rows.
				for (short rowcnt = Convert.ToInt16(this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1), i = 0; i <= rowcnt; i++)
				{
					
					ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson HeathInsDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
					HeathInsDtls.InsurerName = (this.spr80DHealthIns1a_Sheet1.Cells[i, 0].Text);
					HeathInsDtls.PolicyNo = (this.spr80DHealthIns1a_Sheet1.Cells[i, 1].Text);
					HeathInsDtls.HealthInsAmt = (long) (Math.Round(Conversion.Val(this.spr80DHealthIns1a_Sheet1.Cells[i, 2].Text)));
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(HeathInsDtls);
				}
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = (long) (Math.Round(Conversion.Val(this.txtHealthInsPremSlfFam.Text)));
			}
		
		
			// Same pattern for the senior-citizen self-and-family premiums, read from the 1b
			// sheet.
			if (Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamSrCtznHIDtlsJson();
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
				for (short rowcnt = Convert.ToInt16(this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1), i = 0; i <= rowcnt; i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson HeathInsDtlsb = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
					HeathInsDtlsb.InsurerName = (this.spr80DHealthIns1b_Sheet1.Cells[i, 0].Text);
					HeathInsDtlsb.PolicyNo = (this.spr80DHealthIns1b_Sheet1.Cells[i, 1].Text);
					HeathInsDtlsb.HealthInsAmt = (long) (Math.Round(Conversion.Val(this.spr80DHealthIns1b_Sheet1.Cells[i, 2].Text)));
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(HeathInsDtlsb);
				}
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text)));
			}
		
		
			// Same pattern for parents' premiums, read from the 2a sheet.
			if (Conversion.Val(this.txtHlthInsPremParents.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sec80DParentsHIDtlsJson();
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
				for (short rowcnt = Convert.ToInt16(this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1), i = 0; i <= rowcnt; i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson ParentHealthInsDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
					ParentHealthInsDtls.InsurerName = (this.spr80DHealthIns2a_Sheet1.Cells[i, 0].Text);
					ParentHealthInsDtls.PolicyNo = (this.spr80DHealthIns2a_Sheet1.Cells[i, 1].Text);
					ParentHealthInsDtls.HealthInsAmt = (long) (Math.Round(Conversion.Val(this.spr80DHealthIns2a_Sheet1.Cells[i, 2].Text)));
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(ParentHealthInsDtls);
				}
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremParents.Text)));
			}
		
		
			// Same pattern for senior-citizen parents' premiums, read from the 2b sheet.
			if (Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sec80DParentsSrCtznHIDtlsJson();
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
				for (short rowcnt = Convert.ToInt16(this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1), i = 0; i <= rowcnt; i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson ParentSrCtnHealthInsDtls = new ITR1_26MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
					ParentSrCtnHealthInsDtls.InsurerName = (this.spr80DHealthIns2b_Sheet1.Cells[i, 0].Text);
					ParentSrCtnHealthInsDtls.PolicyNo = (this.spr80DHealthIns2b_Sheet1.Cells[i, 1].Text);
					ParentSrCtnHealthInsDtls.HealthInsAmt = (long) (Math.Round(Conversion.Val(this.spr80DHealthIns2b_Sheet1.Cells[i, 2].Text)));
					objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(ParentSrCtnHealthInsDtls);
				}
				objJsonObj.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = (long) (Math.Round(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text)));
			}
		
			if (this.spr80DD_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80DD = new ITR1_26MainJson.ITRJson.Schedule80DDJSon();
			
				for (this.i = 0; this.i <= this.spr80DD_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					objJsonObj.ITR.ITR1.Schedule80DD.NatureOfDisability = Conversions.ToString(this.spr80DD_Sheet1.Cells[this.i, 0].Value);
					objJsonObj.ITR.ITR1.Schedule80DD.DeductionAmount = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80DD_Sheet1.Cells[this.i, 1].Value))));
					objJsonObj.ITR.ITR1.Schedule80DD.DependentType = Conversions.ToString(this.spr80DD_Sheet1.Cells[this.i, 2].Value);
					objJsonObj.ITR.ITR1.Schedule80DD.DependentPan = (this.spr80DD_Sheet1.Cells[this.i, 3].Text);
					objJsonObj.ITR.ITR1.Schedule80DD.DependentAadhaar = (this.spr80DD_Sheet1.Cells[this.i, 4].Text);
					objJsonObj.ITR.ITR1.Schedule80DD.TypeOfDisability = Conversions.ToString(this.spr80DD_Sheet1.Cells[this.i, 5].Value);
					objJsonObj.ITR.ITR1.Schedule80DD.Form10IAAckNum = (this.spr80DD_Sheet1.Cells[this.i, 6].Text);
					objJsonObj.ITR.ITR1.Schedule80DD.UDIDNum = (this.spr80DD_Sheet1.Cells[this.i, 7].Text);
				}
			}
		
		
			if (this.spr80U_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80U = new ITR1_26MainJson.ITRJson.Schedule80UJSon();
			
				for (this.i = 0; this.i <= this.spr80U_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					objJsonObj.ITR.ITR1.Schedule80U.NatureOfDisability = Conversions.ToString(this.spr80U_Sheet1.Cells[this.i, 0].Value);
					objJsonObj.ITR.ITR1.Schedule80U.DeductionAmount = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80U_Sheet1.Cells[this.i, 1].Value))));
					objJsonObj.ITR.ITR1.Schedule80U.TypeOfDisability = Conversions.ToString(this.spr80U_Sheet1.Cells[this.i, 2].Value);
					objJsonObj.ITR.ITR1.Schedule80U.Form10IAAckNum = (this.spr80U_Sheet1.Cells[this.i, 3].Text);
					objJsonObj.ITR.ITR1.Schedule80U.UDIDNum = (this.spr80U_Sheet1.Cells[this.i, 4].Text);
				}
			}
		
		
			if (this.spr80GGC_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80GGC = new ITR1_26MainJson.ITRJson.Schedule80GGCJSon();
				objJsonObj.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails = new List<ITR1_26MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson>();
			
				for (this.i = 0; this.i <= this.spr80GGC_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					ITR1_26MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson Sched80GGCDetails = new ITR1_26MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson();
				
					// The donation date is written only when column 0 passes IsDate. The amounts
					// use Val of the cell Text, and the totals come from the four 80GGC text
					// boxes.
					if (Information.IsDate(this.spr80GGC_Sheet1.Cells[this.i, 0].Text))
					{
			
						Sched80GGCDetails.DonationDate = Strings.Format(Conversions.ToDate(this.spr80GGC_Sheet1.Cells[this.i, 0].Text), "yyyy-MM-dd");
					}
					Sched80GGCDetails.DonationAmtCash = (long) (Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 1].Text)));
					Sched80GGCDetails.DonationAmtOtherMode = (long) (Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 2].Text)));
					Sched80GGCDetails.DonationAmt = (long) (Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 3].Text)));
					Sched80GGCDetails.EligibleDonationAmt = (long) (Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[this.i, 4].Text)));
					Sched80GGCDetails.TransactionRefNum = (this.spr80GGC_Sheet1.Cells[this.i, 5].Text);
					Sched80GGCDetails.IFSCCode = (this.spr80GGC_Sheet1.Cells[this.i, 6].Text);
					Sched80GGCDetails.PoliticalPartyName = (this.spr80GGC_Sheet1.Cells[this.i, 5].Text);
					Sched80GGCDetails.PoliticalPartyPAN = (this.spr80GGC_Sheet1.Cells[this.i, 6].Text);
					objJsonObj.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails.Add(Sched80GGCDetails);
				}
				objJsonObj.ITR.ITR1.Schedule80GGC.TotalDonationAmtCash80GGC = (long) (Math.Round(Conversion.Val(this.txt80GGCCash.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long) (Math.Round(Conversion.Val(this.txt80GGCOther.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGC.TotalDonationsUs80GGC = (long) (Math.Round(Conversion.Val(this.txt80GGCTotal.Text)));
				objJsonObj.ITR.ITR1.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long) (Math.Round(Conversion.Val(this.txt80GGCeligibleamt.Text)));
			}
		
			// The 80E schedule depends on its total box being positive, not on the sheet having
			// rows. A positive total with an empty sheet writes an empty list with that total.
			if (Conversion.Val(this.txtTot80E.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80E = new ITR1_26MainJson.ITRJson.Schedule80EJSon();
				objJsonObj.ITR.ITR1.Schedule80E.Schedule80EDtls = new List<ITR1_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
			
				for (this.i = 0; this.i <= this.sprInt80E_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson SchdInterest80E = new ITR1_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
				
					// NewLateBinding.LateGet calls Trim at run time on whatever object the cell's
					// Value holds. For a string value it returns the trimmed string, which is then
					// converted back to string.
					SchdInterest80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(this.sprInt80E_Sheet1.Cells[this.i, 0].Value, null, "Trim", new object[]{}, null, null, null));

					SchdInterest80E.BankOrInstnName = Strings.Trim(this.sprInt80E_Sheet1.Cells[this.i, 1].Text);
					SchdInterest80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80E_Sheet1.Cells[this.i, 2].Text);
					// The loan date is trimmed before IsDate and conversion, and reformatted as
					// yyyy-MM-dd. The three amounts in columns 4 to 6 use Val of the cell Text.
					if (Information.IsDate(this.sprInt80E_Sheet1.Cells[this.i, 3].Text))
					{
					
						SchdInterest80E.DateofLoan = Strings.Format(Conversions.ToDate(Strings.Trim(this.sprInt80E_Sheet1.Cells[this.i, 3].Text)), "yyyy-MM-dd");
					}
					SchdInterest80E.TotalLoanAmt = (long) (Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[this.i, 4].Text)));
					SchdInterest80E.LoanOutstndngAmt = (long) (Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[this.i, 5].Text)));
					SchdInterest80E.Interest80E = (long) (Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[this.i, 6].Text)));
					objJsonObj.ITR.ITR1.Schedule80E.Schedule80EDtls.Add(SchdInterest80E);
				}
			
				objJsonObj.ITR.ITR1.Schedule80E.TotalInterest80E = (long) (Math.Round(Conversion.Val(this.txtTot80E.Text)));
			}
		
			// 80EE follows the same column layout and the same total-gated rule as 80E, with the
			// interest in column 6 going to Interest80EE.
			if (Conversion.Val(this.txtTot80EE.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80EE = new ITR1_26MainJson.ITRJson.Schedule80EEJson();
				objJsonObj.ITR.ITR1.Schedule80EE.Schedule80EEDtls = new List<ITR1_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
			
				for (this.i = 0; this.i <= this.sprInt80EE_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson SchdInterest80E = new ITR1_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
				
					SchdInterest80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(this.sprInt80EE_Sheet1.Cells[this.i, 0].Value, null, "Trim", new object[]{}, null, null, null));
					SchdInterest80E.BankOrInstnName = Strings.Trim(this.sprInt80EE_Sheet1.Cells[this.i, 1].Text);
					SchdInterest80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EE_Sheet1.Cells[this.i, 2].Text);
					if (Information.IsDate(this.sprInt80EE_Sheet1.Cells[this.i, 3].Text))
					{
					
						SchdInterest80E.DateofLoan = Strings.Format(Conversions.ToDate(Strings.Trim(this.sprInt80EE_Sheet1.Cells[this.i, 3].Text)), "yyyy-MM-dd");
					}
					SchdInterest80E.TotalLoanAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[this.i, 4].Text)));
					SchdInterest80E.LoanOutstndngAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[this.i, 5].Text)));
					SchdInterest80E.Interest80EE = (long) (Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[this.i, 6].Text)));
					objJsonObj.ITR.ITR1.Schedule80EE.Schedule80EEDtls.Add(SchdInterest80E);
				}
			
				objJsonObj.ITR.ITR1.Schedule80EE.TotalInterest80EE = (long) (Math.Round(Conversion.Val(this.txtTot80EE.Text)));
			}
		
			// 80EEA uses the same layout. It also writes the stamp-duty value from
			// txt80EEAStampValue next to its total.
			if (Conversion.Val(this.txtTot80EEA.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80EEA = new ITR1_26MainJson.ITRJson.Schedule80EEAJSon();
				objJsonObj.ITR.ITR1.Schedule80EEA.Schedule80EEADtls = new List<ITR1_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
			
				for (this.i = 0; this.i <= this.sprInt80EEA_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson SchdInterest80E = new ITR1_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
				
					SchdInterest80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(this.sprInt80EEA_Sheet1.Cells[this.i, 0].Value, null, "Trim", new object[]{}, null, null, null));
					SchdInterest80E.BankOrInstnName = Strings.Trim(this.sprInt80EEA_Sheet1.Cells[this.i, 1].Text);
					SchdInterest80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EEA_Sheet1.Cells[this.i, 2].Text);
					if (Information.IsDate(this.sprInt80EEA_Sheet1.Cells[this.i, 3].Text))
					{
					
						SchdInterest80E.DateofLoan = Strings.Format(Conversions.ToDate(Strings.Trim(this.sprInt80EEA_Sheet1.Cells[this.i, 3].Text)), "yyyy-MM-dd");
					}
					SchdInterest80E.TotalLoanAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[this.i, 4].Text)));
					SchdInterest80E.LoanOutstndngAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[this.i, 5].Text)));
					SchdInterest80E.Interest80EEA = (long) (Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[this.i, 6].Text)));
					objJsonObj.ITR.ITR1.Schedule80EEA.Schedule80EEADtls.Add(SchdInterest80E);
				}
			
				objJsonObj.ITR.ITR1.Schedule80EEA.PropStmpDtyVal = (long) (Math.Round(Conversion.Val(this.txt80EEAStampValue.Text)));
				objJsonObj.ITR.ITR1.Schedule80EEA.TotalInterest80EEA = (long) (Math.Round(Conversion.Val(this.txtTot80EEA.Text)));
			}
		
			// 80EEB uses the same layout, plus a vehicle registration number from column 7 copied
			// as typed.
			if (Conversion.Val(this.txtTot80EEB.Text) > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80EEB = new ITR1_26MainJson.ITRJson.Schedule80EEBJSon();
				objJsonObj.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls = new List<ITR1_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
			
				for (this.i = 0; this.i <= this.sprInt80EEB_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson SchdInterest80E = new ITR1_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
				
					SchdInterest80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(this.sprInt80EEB_Sheet1.Cells[this.i, 0].Value, null, "Trim", new object[]{}, null, null, null));
					SchdInterest80E.BankOrInstnName = Strings.Trim(this.sprInt80EEB_Sheet1.Cells[this.i, 1].Text);
					SchdInterest80E.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EEB_Sheet1.Cells[this.i, 2].Text);
					if (Information.IsDate(this.sprInt80EEB_Sheet1.Cells[this.i, 3].Text))
					{
					
						SchdInterest80E.DateofLoan = Strings.Format(Conversions.ToDate(Strings.Trim(this.sprInt80EEB_Sheet1.Cells[this.i, 3].Text)), "yyyy-MM-dd");
					}
					SchdInterest80E.TotalLoanAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[this.i, 4].Text)));
					SchdInterest80E.LoanOutstndngAmt = (long) (Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[this.i, 5].Text)));
					SchdInterest80E.Interest80EEB = (long) (Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[this.i, 6].Text)));
					SchdInterest80E.VehicleRegNo = (this.sprInt80EEB_Sheet1.Cells[this.i, 7].Text);
					objJsonObj.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.Add(SchdInterest80E);
				}
			
				objJsonObj.ITR.ITR1.Schedule80EEB.TotalInterest80EEB = (long) (Math.Round(Conversion.Val(this.txtTot80EEB.Text)));
			
			}
		
			// Each 80C row gives an amount from column 0 through Val and an identification number
			// from column 1. TotalAmt comes from txtTot80C.
			if (this.spr80CDetails_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.Schedule80C = new ITR1_26MainJson.ITRJson.Schedule80CJSon();
				objJsonObj.ITR.ITR1.Schedule80C.Schedule80CDtls = new List<ITR1_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
			
				for (this.i = 0; this.i <= this.spr80CDetails_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
					ITR1_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson Schdln80C = new ITR1_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
					Schdln80C.Amount = (long) (Math.Round(Conversion.Val(this.spr80CDetails_Sheet1.Cells[this.i, 0].Text)));
					Schdln80C.IdentificationNo = (this.spr80CDetails_Sheet1.Cells[this.i, 1].Text);
					objJsonObj.ITR.ITR1.Schedule80C.Schedule80CDtls.Add(Schdln80C);
				}
			
				objJsonObj.ITR.ITR1.Schedule80C.TotalAmt = (long) (Math.Round(Conversion.Val(this.txtTot80C.Text)));
			}
		
			// The HRA schedule is written only under the old regime, when blnNewTaxRegime is
			// false, and only when the place-of-work cell [0,1] is non-blank. The sheet is one
			// column of values: rows 0 to 8 of column 1 map in order to the nine fields.
			if (!blnNewTaxRegime && (this.sprHRACalculation_Sheet1.Cells[0, 1].Text ?? "") != (""))
			{
				objJsonObj.ITR.ITR1.ScheduleEA10_13A = new ITR1_26MainJson.ITRJson.ScheduleEA10_13AJSon();
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.Placeofwork = Conversions.ToString(this.sprHRACalculation_Sheet1.Cells[0, 1].Value);
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[1, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[2, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171 = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[3, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.BasicSalary = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[4, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[5, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[6, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[7, 1].Value))));
				objJsonObj.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHRACalculation_Sheet1.Cells[8, 1].Value))));
			}
		
			// Each salary TDS row gives TAN, employer name, chargeable salary and TDS from columns
			// 0 to 3. The section total comes from txtTotTaxDeductedFrmSal.
			if (this.sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.TDSonSalaries = new ITR1_26MainJson.ITRJson.TdsonsalariesJSon();
				objJsonObj.ITR.ITR1.TDSonSalaries.TDSonSalary = new List<ITR1_26MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson>();
			
				for (this.i = 0; this.i <= this.sprTDS16AB_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson salTDSDetails = new ITR1_26MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson();
					salTDSDetails.EmployerOrDeductorOrCollectDetl = new ITR1_26MainJson.ITRJson.EmployerordeductororcollectdetlJson();
					salTDSDetails.EmployerOrDeductorOrCollectDetl.TAN = (this.sprTDS16AB_Sheet1.Cells[this.i, 0].Text);
					salTDSDetails.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = (this.sprTDS16AB_Sheet1.Cells[this.i, 1].Text);
					salTDSDetails.IncChrgSal = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16AB_Sheet1.Cells[this.i, 2].Value))));
					salTDSDetails.TotalTDSSal = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16AB_Sheet1.Cells[this.i, 3].Value))));
					objJsonObj.ITR.ITR1.TDSonSalaries.TDSonSalary.Add(salTDSDetails);
				}
			
				objJsonObj.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries = (long) (Math.Round(Conversion.Val(this.txtTotTaxDeductedFrmSal.Text)));
			}
		
			// Non-salary TDS rows use columns 0 to 6. The deduction year and the TDS section are
			// copied from the cell Value as strings.
			if (this.sprTDS16A_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.TDSonOthThanSals = new ITR1_26MainJson.ITRJson.TdsonoththansalsJSon();
				objJsonObj.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal = new List<ITR1_26MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson>();
			
				for (this.i = 0; this.i <= this.sprTDS16A_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson OtherTDSDetails = new ITR1_26MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson();
					OtherTDSDetails.EmployerOrDeductorOrCollectDetl = new ITR1_26MainJson.ITRJson.EmployerordeductororcollectdetlJson();
					OtherTDSDetails.EmployerOrDeductorOrCollectDetl.TAN = (this.sprTDS16A_Sheet1.Cells[this.i, 0].Text);
					OtherTDSDetails.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = (this.sprTDS16A_Sheet1.Cells[this.i, 1].Text);
					OtherTDSDetails.AmtForTaxDeduct = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[this.i, 2].Value))));
					OtherTDSDetails.DeductedYr = Conversions.ToString(this.sprTDS16A_Sheet1.Cells[this.i, 3].Value);
					OtherTDSDetails.TotTDSOnAmtPaid = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[this.i, 4].Value))));
					OtherTDSDetails.ClaimOutOfTotTDSOnAmtPaid = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[this.i, 5].Value))));
					OtherTDSDetails.TDSSection = Conversions.ToString(this.sprTDS16A_Sheet1.Cells[this.i, 6].Value);
					objJsonObj.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Add(OtherTDSDetails);
				}

				objJsonObj.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals = (long) (Math.Round(Conversion.Val(this.txtTotAmtClaimed.Text)));
			}
		
			// Here the total is set before the detail list is created, which has no effect on the
			// output because both are plain properties of the same object.
			if (this.sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.ScheduleTDS3Dtls = new ITR1_26MainJson.ITRJson.Scheduletds3dtlsJSon();
				objJsonObj.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details = (long) (Math.Round(Conversion.Val(this.txtTDS26QC.Text)));
				objJsonObj.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details = new List<ITR1_26MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>();
			
				for (this.i = 0; this.i <= this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson House26QCdetails = new ITR1_26MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson();
					House26QCdetails.PANofTenant = (this.sprTDS26QC_Sheet1.Cells[this.i, 0].Text);
					House26QCdetails.AadhaarofTenant = (this.sprTDS26QC_Sheet1.Cells[this.i, 1].Text);
					House26QCdetails.NameOfTenant = (this.sprTDS26QC_Sheet1.Cells[this.i, 2].Text);
					House26QCdetails.GrsRcptToTaxDeduct = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[this.i, 3].Value))));
					// The deducted year goes through Val and back to string, so only its leading
					// number survives: "12-34" becomes "12", and a blank cell becomes "0".
					House26QCdetails.DeductedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[this.i, 4].Value)));
					House26QCdetails.TDSDeducted = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[this.i, 5].Value))));
					House26QCdetails.TDSClaimed = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS26QC_Sheet1.Cells[this.i, 6].Value))));
					House26QCdetails.TDSSection = Conversions.ToString(this.sprTDS26QC_Sheet1.Cells[this.i, 7].Value);
				
					objJsonObj.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Add(House26QCdetails);
				}
			}
		
			// TCS rows map columns 0 to 5, and the collected year gets the same Val-to-string
			// treatment as the 26QC year.
			if (this.sprTCS_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.ScheduleTCS = new ITR1_26MainJson.ITRJson.ScheduletcsJSon();
				objJsonObj.ITR.ITR1.ScheduleTCS.TotalSchTCS = (long) (Math.Round(Conversion.Val(this.txtTotalTCS.Text)));
				objJsonObj.ITR.ITR1.ScheduleTCS.TCS = new List<ITR1_26MainJson.ITRJson.ScheduletcsJSon.TCSJson>();
			
				for (this.i = 0; this.i <= this.sprTCS_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.ScheduletcsJSon.TCSJson TCSDetails = new ITR1_26MainJson.ITRJson.ScheduletcsJSon.TCSJson();
					TCSDetails.EmployerOrDeductorOrCollectDetl = new ITR1_26MainJson.ITRJson.EmployerordeductororcollectdetlJson();
					TCSDetails.EmployerOrDeductorOrCollectDetl.TAN = (this.sprTCS_Sheet1.Cells[this.i, 0].Text);
					TCSDetails.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = (this.sprTCS_Sheet1.Cells[this.i, 1].Text);
					TCSDetails.AmtTaxCollected = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[this.i, 2].Value))));
					TCSDetails.CollectedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[this.i, 3].Value)));
					TCSDetails.TotalTCS = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[this.i, 4].Value))));
					TCSDetails.AmtTCSClaimedThisYear = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[this.i, 5].Value))));
					objJsonObj.ITR.ITR1.ScheduleTCS.TCS.Add(TCSDetails);
				}
			}
		
			if (this.sprTxPayment_Sheet1.NonEmptyRowCount > 0)
			{
				objJsonObj.ITR.ITR1.TaxPayments = new ITR1_26MainJson.ITRJson.TaxpaymentsJSon();
				objJsonObj.ITR.ITR1.TaxPayments.TaxPayment = new List<ITR1_26MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>();
			
				for (this.i = 0; this.i <= this.sprTxPayment_Sheet1.NonEmptyRowCount - 1; this.i++)
				{
				
					ITR1_26MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson AdvTxPaymentDetails = new ITR1_26MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson();
				
					// The payment type is written only in save mode, when blnSaveReturn is true.
					// In the other mode it stays unset.
					if (blnSaveReturn)
					{
						AdvTxPaymentDetails.PaymentType = (this.sprTxPayment_Sheet1.Cells[this.i, 0].Text);
					}
					// A blank BSR cell gives "0" instead of an empty string. Otherwise the text is
					// kept as typed.
					AdvTxPaymentDetails.BSRCode = Convert.ToString(Conversions.ToString((Interaction.IIf((Operators.CompareString(this.sprTxPayment_Sheet1.Cells[this.i, 1].Text, "", false) == 0), "0", this.sprTxPayment_Sheet1.Cells[this.i, 1].Text))));
					if (Information.IsDate(this.sprTxPayment_Sheet1.Cells[this.i, 2].Text))
					{
					
						AdvTxPaymentDetails.DateDep = Strings.Format(Conversions.ToDate(this.sprTxPayment_Sheet1.Cells[this.i, 2].Text), "yyyy-MM-dd");
					}
				
					// A blank challan serial becomes 0. Other text goes through
					// Conversions.ToLong, so a value that is not a number throws and the catch
					// block ends the method with false.
					AdvTxPaymentDetails.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf((Operators.CompareString(this.sprTxPayment_Sheet1.Cells[this.i, 3].Text, "", false) == 0), 0, this.sprTxPayment_Sheet1.Cells[this.i, 3].Text));
					AdvTxPaymentDetails.Amt = (long) (Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTxPayment_Sheet1.Cells[this.i, 4].Value))));
					objJsonObj.ITR.ITR1.TaxPayments.TaxPayment.Add(AdvTxPaymentDetails);
				}
				// The tax-payment total comes from txtTotAdvTxAmt, not from the sum of the rows.
				objJsonObj.ITR.ITR1.TaxPayments.TotalTaxPayments = (long) (Math.Round(Conversion.Val(this.txtTotAdvTxAmt.Text)));
			}
		
			// Verification is always written. Name, father's name and PAN are trimmed.
			objJsonObj.ITR.ITR1.Verification = new ITR1_26MainJson.ITRJson.VerificationJSon();
			objJsonObj.ITR.ITR1.Verification.Declaration = new ITR1_26MainJson.ITRJson.VerificationJSon.DeclarationJson();
			objJsonObj.ITR.ITR1.Verification.Declaration.AssesseeVerName = Strings.Trim(this.txtFullName.Text);
			objJsonObj.ITR.ITR1.Verification.Declaration.FatherName = Strings.Trim(this.txtFatherName.Text);
			objJsonObj.ITR.ITR1.Verification.Declaration.AssesseeVerPAN = Strings.Trim(this.txtVerificationPAN.Text);
		
			// The capacity is the text before the first hyphen, so "S-Self" gives "S". It is not
			// trimmed, so a space before the hyphen is kept. Text without a hyphen gives an empty
			// string.
			if (this.cboCapacity.Text.Contains("-"))
			{
			
				var strArr4 = this.cboCapacity.Text.Split(Conversions.ToChar("-"));
				objJsonObj.ITR.ITR1.Verification.Capacity = strArr4[0];
			}
			else
			{
			
				objJsonObj.ITR.ITR1.Verification.Capacity = "";
			}
		
			objJsonObj.ITR.ITR1.Verification.Place = Strings.Trim(this.txtFormPlace.Text);
		
			// The tax return preparer section is written only when the preparer ID box is
			// non-empty. The ID is trimmed, the name is kept as typed, and the amount goes through
			// Val.
			if ((this.txtTRPIDNo.Text ?? "") != (""))
			{
				objJsonObj.ITR.ITR1.TaxReturnPreparer = new ITR1_26MainJson.ITRJson.TaxreturnpreparerJSon();
				objJsonObj.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP = Strings.Trim(this.txtTRPIDNo.Text);
				objJsonObj.ITR.ITR1.TaxReturnPreparer.NameOfTRP = this.txtNameOfTRP.Text;
				objJsonObj.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov = (long) (Math.Round(Conversion.Val(this.txtTRPAmount.Text)));
			}
		
			// SerializeObject uses Json.NET's default settings. Properties left unset in the
			// branches above are written with their default values, and references that were never
			// created appear as null rather than being left out.
			string jsonString = JsonConvert.SerializeObject(objJsonObj);
			// File.WriteAllText creates the file or overwrites an existing one at streRF, so a
			// second run replaces the earlier output.
			File.WriteAllText(streRF, jsonString);
		
			// Outside save mode the written file is passed to TPITRMod1.ConvertJSONToString with 1
			// as its second argument, and the method then ends returning false.
			if (!blnSaveReturn)
			{
				TPITRMod1.ConvertJSONToString(streRF, 1);
			}
			else
			{
				// In save mode the method returns true at once, so the later line that clears
				// objJsonObj does not run on this path.
				functionReturnValue = true;
				return functionReturnValue;
			}
			objJsonObj = null;
		}
		catch (Exception ex)
		{
			// ProjectData.SetProjectError records the exception in the Visual Basic Err state
			// before ClsError logs and reports it. ClearProjectError resets that state, so later
			// VB error checks do not see this exception.
			ProjectData.SetProjectError(ex);
			Exception exc = ex;
			// This fixed label is passed by reference to ClsError.LogError to identify the method
			// in the log.
			var strData = "frmITR1 - GenerateJson()";
			ClsError.LogError(ref strData);
			ClsError.ReportErrors();
			ProjectData.ClearProjectError();
		}
		
		// Reached after the non-save path or after an exception, and in both cases the value is
		// false.
		return functionReturnValue;
	}
	
}

}
