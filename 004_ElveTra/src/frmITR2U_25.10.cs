/*
 * Copies the taxpayer's personal details, address, filing status and schedule grids from this
 * form's controls into the PartA_GEN1 section of an ITR2 return object, ready for JSON output. One
 * method walks the controls from top to bottom and builds each nested section only when it needs
 * one. Its steps follow a fixed pattern: optional text is written only when the control is
 * non-empty, Yes/No combo boxes become "Y"/"N" flags, and dates become yyyy-MM-dd strings. Numeric
 * text goes through Conversion.Val and is rounded, so blank or non-numeric input becomes 0 rather
 * than failing.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR2U_25MainJson.ITRJson;


namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ITR2.PartA_GEN1 from the current control values. It reads only the form and writes
        /// only into the passed object. Fields that are skipped because their control is blank stay
        /// at their type defaults.
        /// </summary>
        private void GeneratePartA_GEN1(ref ITR2Json ITR2)
        {
            // Each call builds a fresh PartA_GEN1, so values from an earlier call never carry
            // over.
            ITR2.PartA_GEN1 = new PartA_GEN1Json();
            ITR2.PartA_GEN1.PersonalInfo = new PartA_GEN1Json.PersonalInfoJson();
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName = new PartA_GEN1Json.PersonalInfoJson.AssesseenameJSON();
            // Empty first and middle names leave their properties unset, but the surname is always
            // assigned, even when blank.
            if (txtFirstName.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            }

            if (txtMiddleName.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            }

            ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            ITR2.PartA_GEN1.PersonalInfo.PAN = txtPAN.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address = new PartA_GEN1Json.PersonalInfoJson.AddressJSON();
            ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
            if (txtAddress2.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName = txtAddress2.Text.Trim();
            }

            if (txtAddress3.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
            }

            ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // State and country names are turned into codes by helpers in TPITRMod1, so the combo
            // boxes must hold the text those helpers expect.
            ITR2.PartA_GEN1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);

            ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            if (txtPIN.Text != "")
            {
                // Conversion.Val reads leading digits, skips spaces and stops at the first other
                // character. For example "560 001" gives 560001 and "12ab" gives 12. The double
                // result is rounded before the int cast.
                ITR2.PartA_GEN1.PersonalInfo.Address.PinCode = (int)Math.Round(Conversion.Val(txtPIN.Text.Trim()));
            }

            // A zip code is sent only for a country other than India, compared without regard to
            // case, and only when the trimmed box is non-empty. An Indian address therefore
            // carries only PinCode.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & Strings.Trim(txtZipCode.Text) != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode = txtZipCode.Text.Trim();
            }

            // Phone is created only when a phone number is entered. STD code text that is blank or
            // non-numeric then becomes 0 through Val.
            if (Strings.Trim(txtPhoneNo.Text) != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone = new PartA_GEN1Json.PersonalInfoJson.AddressJSON.PhoneJson();
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode = (int)Math.Round(Conversion.Val(txtSTDCode.Text));
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo = txtPhoneNo.Text;
            }

            // The primary mobile country code is parsed with Convert.ToInt32 rather than Val, and
            // falls back to "91" when the box is blank.
            if (txtMobileNoCountryCode1.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Convert.ToInt32(txtMobileNoCountryCode1.Text);
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Convert.ToInt32("91");
            }

            // The primary mobile number is always written. A blank box yields 0.
            ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The secondary mobile block runs only when a second number exists. Its country code
            // uses the same "91" fallback as the primary one.
            if (txtMobileNo2.Text != "")
            {
                if (txtMobileNoCountryCode2.Text != "")
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Convert.ToInt32(txtMobileNoCountryCode2.Text);
                }
                else
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Convert.ToInt32("91");
                }

                ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(txtMobileNo2.Text));
            }

            ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail1.Text);
            if (txtEmail2.Text.Trim() != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmail2.Text);
            }

            // IsDate guards the conversion, so an incomplete or invalid masked date leaves DOB
            // unset.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR2.PartA_GEN1.PersonalInfo.DOB = Strings.Format(Convert.ToDateTime(mskDOB.Text), "yyyy-MM-dd");
            }

            // Status compares the exact text "HUF". Every other selection, including an empty one,
            // maps to "I".
            if (cboStatus.Text == "HUF")
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "H";
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "I";
            }

            if (txtAadharNo.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
            }

            ITR2.PartA_GEN1.FilingStatus = new PartA_GEN1Json.FilingStatusJson();
            // With no return code chosen, ReturnFileSec defaults to 21. Otherwise the first two
            // characters of the combo text are parsed as the section. For example "12 - text"
            // gives 12, so each item must begin with two digits.
            if (cboReturnCode.Text == "")
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = int.Parse("21");
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = int.Parse(Strings.Left(cboReturnCode.Text, 2));
            }

            ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = Convert.ToString(cboOutNewTax.Text == "Yes" ? "Y" : "N");
            ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 = Convert.ToString(cboSevenProvo.Text == "Yes" ? "Y" : "N");
            // The seventh-proviso detail flags and amounts are filled only when that proviso is
            // answered Yes. Otherwise they stay unset.
            if (cboSevenProvo.Text == "Yes")
            {
                // Either a Yes answer or a positive amount sets the flag. For example, combo "No"
                // with amount 150 still gives "Y" and amount 150. The amount is written only on
                // the Y branch. The non-short-circuit | evaluates both sides.
                if (cboDiposited1Crore.Text == "Yes" | Conversion.Val(txtDiposited1Crore.Text) > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(txtDiposited1Crore.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }

                // The travel and electricity amounts, unlike the deposit amount, depend only on
                // their combo box. A typed amount with the combo set to No is not sent.
                if (cboTravelExpenses.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }

                if (cboElectric.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }

                if (cboclauseiv7provisio139i.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "N";
                }

                // NonEmptyRowCount is treated as a count of rows starting at row 0. The loop reads
                // rows 0 to count-1, which assumes the filled rows are contiguous from the top.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls = new List<PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson>();
                    int loopTo = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo; i++)
                    {
                        var clause7 = new PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson();
                        // Column 0 is cast directly to string, and column 1 is converted with Val,
                        // so a blank amount becomes 0.
                        clause7.clauseiv7provisio139iNature = (string)sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value;
                        clause7.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                        ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.Add(clause7);
                    }
                }
            }

            if (txtNoticeNumber.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
            }

            // SebiRegnNo is copied only when the FII/FPI flag is Yes.
            if (cboFiiFpiFlag.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "Y";
                ITR2.PartA_GEN1.FilingStatus.SebiRegnNo = txtsebiRegnNo.Text;
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "N";
            }

            // LEIDtls is always created, even when both the date and the number are blank, so an
            // empty object is present in the output.
            ITR2.PartA_GEN1.FilingStatus.LEIDtls = new PartA_GEN1Json.FilingStatusJson.LEIDtlsJson();
            if (Information.IsDate(mskLEIDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Convert.ToDateTime(mskLEIDate.Text), "yyyy-MM-dd");
            }

            if (txtLEINumber.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEINumber.Text;
            }

            // Unlike the other dates this one has no IsDate guard, so the due-date combo must
            // always hold date text that Convert.ToDateTime accepts.
            ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate = Strings.Format(Convert.ToDateTime(cboITRDueDate.Text), "yyyy-MM-dd");
            // "  /  /" is the blank masked-date placeholder. It is treated the same as empty text
            // so an untouched mask is not parsed.
            if (mskNoticeDate.Text != "" & mskNoticeDate.Text != "  /  /")
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeDate = Strings.Format(Convert.ToDateTime(mskNoticeDate.Text), "yyyy-MM-dd");
            }

            if (txtReceiptNo.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.ReceiptNo = txtReceiptNo.Text;
            }

            if (Information.IsDate(mskRetDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(Convert.ToDateTime(mskRetDate.Text), "yyyy-MM-dd");
            }

            // The ?? "" routes null text to the default branch. Any text other than the two named
            // options, including blank, yields "RES".
            switch (cboResStatus.Text ?? "")
            {
                case "Non-Resident":
                    {
                        {
                            ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NRI";
                            break;
                        }
                    }

                case "R-NOR":
                    {
                        {
                            ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NOR";
                            break;
                        }
                    }

                default:
                    {
                        {
                            ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "RES";
                            break;
                        }
                    }
            }

            // The sub-condition, prior-jurisdiction and stay-period details apply only to non-HUF
            // filers.
            if (cboStatus.Text != "HUF")
            {
                // Only the part before the first colon is kept, trimmed. For example "X :
                // description" gives "X". Text without a colon leaves ConditionsResStatus unset.
                if (Strings.InStr(cboSubResident.Text, ":") > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus = Strings.Trim(cboSubResident.Text.Split(':')[0]);
                }

                // This check uses the item position rather than the text, so it depends on the
                // order of items in cboResStatus.
                if (cboResStatus.SelectedIndex == 1)
                {
                    // A jurisdiction entry is added when either the jurisdiction or the TIN is
                    // filled. The other value may then be blank.
                    if (cboNonResJuri.Text != "" | txtNonResTIN.Text != "")
                    {
                        var NonResJuri = new PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson();
                        if (Strings.InStr(cboNonResJuri.Text, "-") > 0)
                        {
                            // Only the segment after the first hyphen is kept, untrimmed. For
                            // example "AB-CD" gives "CD", and "A-B-C" gives "B".
                            NonResJuri.JurisdictionResidence = cboNonResJuri.Text.Split('-')[1];
                        }
                        else
                        {
                            NonResJuri.JurisdictionResidence = "";
                        }

                        NonResJuri.TIN = txtNonResTIN.Text;
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr = new PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls = new List<PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson>();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.Add(NonResJuri);
                    }

                    if (txtNonResPeriod.Text != "")
                    {
                        // Both stay-period values use Convert.ToInt64 rather than Val. The
                        // four-year value is read from txtNonResTIN2.
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr = Convert.ToInt64(txtNonResPeriod.Text);
                    }

                    if (txtNonResTIN2.Text != "")
                    {
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr = Convert.ToInt64(txtNonResTIN2.Text);
                    }
                }
            }


            if (cboBenefitUs115HFlg.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "Y";
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "N";
            }

            // With the representative flag Yes but no representative name, only the flag is sent
            // and AssesseeRep stays null.
            if (cboRep.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                if (txtReprName.Text != "")
                {
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep = new PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text.Trim();
                    if (cboRepCapacity.Text != "")
                    {
                        // The capacity code is the first character of the selection, upper-cased.
                        // For example "xyz" gives "X".
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                    }
                    else
                    {
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                    }

                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text.Trim();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar = TPITRMod1.TrimSpaces(txtReprAadhar.Text);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
            }

            if (cboCivilCode.Text != "")
            {
                // Only the first character of the civil-code selection is sent.
                ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A = Strings.Left(cboCivilCode.Text, 1);
            }

            // The director flag is derived from the grid rather than from a combo box. Any filled
            // row makes it "Y", and an empty grid makes it "N".
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr = new PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson();
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls = new List<PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson>();
                // The row bound and the loop counter are held as short, so the loop runs from row
                // 0 to NonEmptyRowCount-1 like the other grid loops.
                var loopTo1 = (short)(sprDirector_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0, loopTo11 = loopTo1; (short)i <= (short)loopTo11; i++)
                {
                    var Dirct = new PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson();
                    Dirct.NameOfCompany = sprDirector_Sheet1.Cells[i, 0].Text;
                    // CompanyType and SharesTypes are taken as raw cell values cast to string,
                    // while PAN and DIN are sent only when their text is non-empty.
                    Dirct.CompanyType = (string)sprDirector_Sheet1.Cells[i, 1].Value;
                    if (sprDirector_Sheet1.Cells[i, 2].Text != "")
                    {
                        Dirct.PAN = sprDirector_Sheet1.Cells[i, 2].Text;
                    }

                    Dirct.SharesTypes = (string)sprDirector_Sheet1.Cells[i, 3].Value;
                    if (sprDirector_Sheet1.Cells[i, 4].Text != "")
                    {
                        Dirct.DIN = sprDirector_Sheet1.Cells[i, 4].Text;
                    }

                    ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Add(Dirct);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "N";
            }

            // The unlisted-shares flag follows the same rule as the director flag: "Y" when rows
            // exist, otherwise "N".
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                var loopTo2 = (short)(sprUnlisted_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0, loopTo21 = loopTo2; (short)i <= (short)loopTo21; i++)
                {
                    var UnList = new PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    UnList.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                    // Only "Domestic" and "Foreign" are mapped, to "D" and "F". Any other cell
                    // value leaves CompanyType unset.
                    if ((string)sprUnlisted_Sheet1.Cells[i, 1].Value == "Domestic")
                    {
                        UnList.CompanyType = "D";
                    }
                    else if ((string)sprUnlisted_Sheet1.Cells[i, 1].Value == "Foreign")
                    {
                        UnList.CompanyType = "F";
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 2].Text != "")
                    {
                        UnList.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                    }

                    // Opening and closing balances are always written, so blank cells become 0.
                    // Share counts are rounded to whole numbers, while cost values keep their
                    // fractions.
                    UnList.OpngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 3].Value));
                    UnList.OpngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 4].Value);
                    // The acquisition and transfer columns are written only when their cell text
                    // is non-empty, so blank cells are omitted rather than sent as 0.
                    if (sprUnlisted_Sheet1.Cells[i, 5].Text != "")
                    {
                        UnList.ShrAcqDurYrNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 5].Value));
                    }

                    if (Information.IsDate(sprUnlisted_Sheet1.Cells[i, 6].Text))
                    {
                        UnList.DateOfSubscrPurchase = Strings.Format(Convert.ToDateTime(sprUnlisted_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 7].Text != "")
                    {
                        UnList.FaceValuePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 7].Value);
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 8].Text != "")
                    {
                        // The issue price is rounded to a whole number, while the face value and
                        // purchase price keep fractional values from Val.
                        UnList.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 8].Value));
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 9].Text != "")
                    {
                        UnList.PurchasePricePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 9].Value);
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 10].Text != "")
                    {
                        UnList.ShrTrnfNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 10].Value));
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 11].Text != "")
                    {
                        UnList.ShrTrnfSaleConsideration = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 11].Value);
                    }

                    // The closing balance is read as entered and is not computed from the opening,
                    // acquired and transferred counts.
                    UnList.ClsngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 12].Value));
                    UnList.ClsngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 13].Value);
                    ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(UnList);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }
        }
    }
}
