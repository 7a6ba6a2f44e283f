/*
 * Builds the PartA_GEN1 block (personal details and filing status) of an ITR2 JSON object from the
 * controls on this partial form class. A single method does the work top to bottom: it creates
 * fresh sub-objects, copies and trims text boxes, maps combo-box choices to short codes such as
 * "Y"/"N", "H"/"I" or "RES"/"NRI"/"NOR", and turns spreadsheet rows into detail lists. Optional
 * values are assigned only when their control is non-empty, so untouched properties keep their
 * default for the serializer. Numbers go through the VB Val, Round and Convert routines, and dates
 * are rewritten as yyyy-MM-dd.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Overwrites ITR2.PartA_GEN1 with a new object and fills it, reading only form controls.
        /// The ref parameter is never reassigned, only its members, so callers see the result on
        /// the same instance. Conversions.ToInteger, ToLong and ToDate are unguarded on several
        /// fields, so non-numeric or non-date text in those controls raises an exception and stops
        /// the build part-way.
        /// </summary>
        private void GeneratePartA_GEN1(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
        {
            // Replacing PartA_GEN1 wholesale means nothing from an earlier call survives; every
            // optional field left unset below stays at its default.
            ITR2.PartA_GEN1 = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json();

            ITR2.PartA_GEN1.PersonalInfo = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson();
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AssesseenameJSON();
            // CompareString with a false third argument is a case-sensitive ordinal test, so a box
            // holding only spaces passes and is then stored trimmed, as an empty string.
            if (Operators.CompareString(txtFirstName.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            }

            if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            }

            // Surname, PAN, ResidenceNo, locality and city are always assigned, even when blank,
            // unlike the optional name and address parts.
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            ITR2.PartA_GEN1.PersonalInfo.PAN = txtPAN.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON();
            ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
            if (Operators.CompareString(txtAddress2.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName = txtAddress2.Text.Trim();
            }

            if (Operators.CompareString(txtAddress3.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
            }

            ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // State and country are converted through TPITRMod1 from the combo text rather than
            // from the selected index.
            ITR2.PartA_GEN1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            if (Operators.CompareString(txtPIN.Text, "", false) != 0)
            {
                // Val skips embedded spaces and stops at the first non-numeric character, so "400
                // 001" becomes 400001, and text with no leading digits becomes 0.
                ITR2.PartA_GEN1.PersonalInfo.Address.PinCode = System.Convert.ToInt32(Math.Round(Conversion.Val(txtPIN.Text.Trim())));
            }

            // ZipCode is written only for a country other than India (compared after upper-casing,
            // so "india" also counts as India) and only when the zip box has text. The
            // non-short-circuit & is harmless here because both operands are plain comparisons.
            if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text.Trim(), "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode = txtZipCode.Text.Trim();
            }

            // The Phone object exists only when a phone number was typed. A blank STD code then
            // yields 0 through Val, and the number itself is copied untrimmed.
            if (Operators.CompareString(txtPhoneNo.Text.Trim(), "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON.PhoneJson();
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode = System.Convert.ToInt32(Math.Round(Conversion.Val(txtSTDCode.Text)));
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo = txtPhoneNo.Text;
            }

            // A typed country code must be numeric, or ToInteger throws. A blank box falls back to
            // 91.
            if (Operators.CompareString(txtMobileNoCountryCode1.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger(txtMobileNoCountryCode1.Text);
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }

            // The primary mobile is always written; a blank box gives 0 through Val.
            ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo = System.Convert.ToInt64(Math.Round(Conversion.Val(txtMobileNo1.Text)));

            // The secondary country code and number are written only when a second mobile number
            // exists. Its country code follows the same default-to-91 rule as the first.
            if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
            {
                if (Operators.CompareString(txtMobileNoCountryCode2.Text, "", false) != 0)
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger(txtMobileNoCountryCode2.Text);
                }
                else
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }

                ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec = System.Convert.ToInt64(Math.Round(Conversion.Val(txtMobileNo2.Text)));
            }

            ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress = txtEmail1.Text.Trim();
            if (Operators.CompareString(txtEmail2.Text.Trim(), "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec = txtEmail2.Text.Trim();
            }

            // IsDate and Conversions.ToDate both parse with the current culture, so this guard
            // matches the conversion. An empty or partly typed mask leaves DOB unset instead of
            // throwing.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR2.PartA_GEN1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }

            // Status is "H" only for the exact text "HUF"; every other value, including an empty
            // combo, becomes "I".
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "H";
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "I";
            }

            if (Operators.CompareString(txtAadharNo.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo = txtAadharNo.Text.Trim();
            }

            if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId = txtAadharId.Text.Trim();
            }

            ITR2.PartA_GEN1.FilingStatus = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson();
            // A blank return-code combo gives 0. Otherwise the first two characters must be
            // digits, e.g. "12 …" gives 12; anything else makes ToInteger throw.
            if (Operators.CompareString(cboReturnCode.Text, "", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = 0;
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }

            // IIf evaluates both branches and returns Object, hence the ToString. Only the exact,
            // case-sensitive text "Yes" yields "Y".
            ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0, "Y", "N"));
            ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0, "Y", "N"));
            // The three amount flags, the clause iv flag and its detail list are filled only when
            // this combo is "Yes". Otherwise those properties are never assigned.
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                // The flag is "Y" if the combo says Yes or the amount is positive; the
                // non-short-circuit | just evaluates both. The amount is written only in the "Y"
                // case, so Yes with a blank amount stores 0.
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i = System.Convert.ToInt64(Math.Round(Conversion.Val(txtDiposited1Crore.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }

                // Unlike the deposit check above, these two flags depend only on their combo, and
                // the amount is recorded only when the combo is "Yes".
                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii = System.Convert.ToInt64(Math.Round(Conversion.Val(txtTravelExpenses.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }

                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii = System.Convert.ToInt64(Math.Round(Conversion.Val(txtElectric.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }

                if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "N";
                }

                // Reads sheet rows 0 to NonEmptyRowCount-1 in order: column 0 as the nature text
                // and column 1 as the amount. A blank amount cell becomes 0 via Val, and the list
                // is created only when at least one row is counted.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson>();
                    var loopTo = System.Convert.ToInt32(sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1);
                    for (int i = 0; i <= loopTo; i++)
                    {
                        var obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson();
                        obj.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        obj.clauseiv7provisio139iAmount = System.Convert.ToInt64(Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value)));
                        ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.Add(obj);
                    }
                }
            }

            // The notice number is stored as typed, without trimming.
            if (Operators.CompareString(txtNoticeNumber.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
            }

            if (Operators.CompareString(cboFiiFpiFlag.Text, "Yes", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "Y";
                // Passing the registration text through Val and back to a string keeps only its
                // leading numeric part. For example "0042" is stored as "42", and text starting
                // with a letter as "0".
                ITR2.PartA_GEN1.FilingStatus.SebiRegnNo = Conversions.ToString(Conversion.Val(txtsebiRegnNo.Text));
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "N";
            }

            // LEIDtls is always created, even when both its date and number stay unset.
            ITR2.PartA_GEN1.FilingStatus.LEIDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.LEIDtlsJson();
            if (Information.IsDate(mskLEIDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
            }

            if (Operators.CompareString(txtLEINumber.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEINumber.Text;
            }

            // This due date has no IsDate guard, so the combo must hold a parseable date or
            // Conversions.ToDate throws.
            ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            // Skips both an empty box and the bare mask pattern of an unfilled date field. Any
            // other text, including a partly filled mask, goes straight to ToDate.
            if (Operators.CompareString(mskNoticeDate.Text, "", false) != 0 & Operators.CompareString(mskNoticeDate.Text, "  /  /", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeDate = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }

            if (Operators.CompareString(txtReceiptNo.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.ReceiptNo = txtReceiptNo.Text;
            }

            // The original return date is guarded with IsDate, so invalid text simply leaves
            // OrigRetFiledDate unset.
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskRetDate.Text), "yyyy-MM-dd");
            }

            // The ?? turns a null Text into "", which falls to the default. Any text other than
            // the two listed labels, including blank, is reported as "RES".
            switch (cboResStatus.Text ?? "")
            {
                case "Non-Resident":
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NRI";
                        break;
                    }

                case "R-NOR":
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NOR";
                        break;
                    }

                default:
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "RES";
                        break;
                    }
            }

            // Residency conditions and previous-year jurisdiction details are written only for
            // non-HUF status.
            if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
            {
                // Takes the trimmed text before the first colon, e.g. "AB : description" gives
                // "AB". Without a colon the property stays unset.
                if (cboSubResident.Text.Contains(":"))
                {
                    ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus = Strings.Trim(cboSubResident.Text.Split(':')[0]);
                }

                // This branch tests list position 1, not the text matched by the switch above, so
                // it relies on the combo's item order.
                if (cboResStatus.SelectedIndex == 1)
                {
                    // One jurisdiction entry is created when either the jurisdiction or the TIN is
                    // filled, and the list never holds more than that one entry.
                    if (Operators.CompareString(cboNonResJuri.Text, "", false) != 0 | Operators.CompareString(txtNonResTIN.Text, "", false) != 0)
                    {
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson>();
                        var jrp = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson();
                        // Split('-')[1] keeps the segment after the first hyphen and before any
                        // second one, untrimmed: "AB-CD" gives "CD" and "AB - CD" gives " CD". A
                        // combo without a hyphen yields "".
                        if (cboNonResJuri.Text.Contains("-"))
                        {
                            jrp.JurisdictionResidence = cboNonResJuri.Text.Split('-')[1];
                        }
                        else
                        {
                            jrp.JurisdictionResidence = "";
                        }

                        jrp.TIN = txtNonResTIN.Text;

                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.Add(jrp);
                    }

                    // Both stay-period values use ToLong, so blank boxes are skipped but
                    // non-numeric text throws. The second value is read from txtNonResTIN2.
                    if (Operators.CompareString(txtNonResPeriod.Text, "", false) != 0)
                    {
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr = Conversions.ToLong(txtNonResPeriod.Text);
                    }

                    if (Operators.CompareString(txtNonResTIN2.Text, "", false) != 0)
                    {
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr = Conversions.ToLong(txtNonResTIN2.Text);
                    }
                }
            }

            if (Operators.CompareString(cboBenefitUs115HFlg.Text, "Yes", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "Y";
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "N";
            }

            // The flag is "Y" whenever the combo says Yes, but the AssesseeRep object is created
            // only when a representative name is given.
            if (Operators.CompareString(cboRep.Text, "Yes", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                if (Operators.CompareString(txtReprName.Text, "", false) != 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text.Trim();
                    if (Operators.CompareString(cboRepCapacity.Text, "", false) != 0)
                    {
                        // Only the first character of the capacity text is kept, upper-cased, e.g.
                        // "abc" gives "A". A blank combo stores "".
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                    }
                    else
                    {
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                    }

                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text.Trim();
                    // PAN and Aadhaar of the representative are copied raw, with no trimming.
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar = txtReprAadhar.Text;
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
            }

            if (Operators.CompareString(cboCivilCode.Text, "", false) != 0)
            {
                // Only the first character of the civil-code combo is stored. A blank combo leaves
                // the property unset.
                ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A = Strings.Left(cboCivilCode.Text, 1);
            }

            // Any counted row in the director sheet sets the flag to "Y" and builds the list. An
            // empty sheet sets "N" and leaves CompDirectorPrvYr unset.
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson();
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson>();
                // Column layout: 0 company name (display text), 1 company type and 3 share type
                // (cell values), 2 PAN and 4 DIN. The optional columns are written only when their
                // cell text is non-empty.
                var loopTo1 = (short)(sprDirector_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo1; i++)
                {
                    var dircpy = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson();
                    dircpy.NameOfCompany = sprDirector_Sheet1.Cells[i, 0].Text;
                    dircpy.CompanyType = Conversions.ToString(sprDirector_Sheet1.Cells[i, 1].Value);
                    if (Operators.CompareString(sprDirector_Sheet1.Cells[i, 2].Text, "", false) != 0)
                    {
                        dircpy.PAN = sprDirector_Sheet1.Cells[i, 2].Text;
                    }

                    dircpy.SharesTypes = Conversions.ToString(sprDirector_Sheet1.Cells[i, 3].Value);
                    if (Operators.CompareString(sprDirector_Sheet1.Cells[i, 4].Text, "", false) != 0)
                    {
                        dircpy.DIN = sprDirector_Sheet1.Cells[i, 4].Text;
                    }

                    ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Add(dircpy);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "N";
            }

            // Same flag-and-list pattern as the director sheet, with one detail entry per counted
            // row of the unlisted-shares sheet.
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                var loopTo2 = (short)(sprUnlisted_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo2; i++)
                {
                    var total = new BriteRex.API21.ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    total.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                    // Only the exact cell values "Domestic" and "Foreign" map to "D" and "F". Any
                    // other value leaves CompanyType unset.
                    if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Domestic", false))
                    {
                        total.CompanyType = "D";
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Foreign", false))
                    {
                        total.CompanyType = "F";
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false) != 0)
                    {
                        total.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                    }

                    // Opening and closing balances are always written, so blank cells give 0.
                    // Share counts are rounded to whole numbers, while costs keep their fractional
                    // part as doubles from Val.
                    total.OpngBalNumberOfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 3].Value)));
                    total.OpngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 4].Value);
                    // Columns 5 to 11 are optional and written only when the cell shows text.
                    // Column 6 must also pass IsDate before it becomes a yyyy-MM-dd date.
                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false) != 0)
                    {
                        total.ShrAcqDurYrNumberOfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 5].Value)));
                    }

                    if (Information.IsDate(sprUnlisted_Sheet1.Cells[i, 6].Text))
                    {
                        total.DateOfSubscrPurchase = Strings.Format(Conversions.ToDate(sprUnlisted_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false) != 0)
                    {
                        total.FaceValuePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 7].Value);
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false) != 0)
                    {
                        // Issue price is rounded to a whole number, while face value and purchase
                        // price keep fractions. Math.Round rounds halves to even, so 10.5 gives 10
                        // and 11.5 gives 12.
                        total.IssuePricePerShare = System.Convert.ToInt64(Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 8].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false) != 0)
                    {
                        total.PurchasePricePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 9].Value);
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false) != 0)
                    {
                        total.ShrTrnfNumberOfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 10].Value)));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false) != 0)
                    {
                        total.ShrTrnfSaleConsideration = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 11].Value);
                    }

                    // Columns 12 and 13 supply the closing share count and closing cost,
                    // completing the 14-column row layout (0 to 13).
                    total.ClsngBalNumberOfShares = System.Convert.ToInt64(Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 12].Value)));
                    total.ClsngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 13].Value);
                    ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(total);
                }
            }

            else
            {
                // With no counted rows the flag is "N" and HeldUnlistedEqShrPrYr stays unset.
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }
        }
    }
}
