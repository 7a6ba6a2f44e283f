/*
 * Builds the general-information part of an ITR7 return object from this form's combo boxes,
 * masked date boxes and spreadsheet sheets. GeneratePartA_GEN2 replaces ITR7.PartA_GEN2 with a new
 * object. It fills the "other details" block only when one of six combo boxes has text, then adds
 * audit details, other-act audits, member rows, two founder lists and two contribution lists.
 * "Yes"/"No" answers become "Y"/"N" flags, and dates that Information.IsDate accepts are rewritten
 * as yyyy-MM-dd. The loop counter i is a class member, not a local, so it keeps its last value
 * after the call.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR7Json = BriteRex.API21.ITR7U_24MainJson.ITR7Json;
using PartA_GEN2Json = BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartA_GEN2Json;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Rebuilds ITR7.PartA_GEN2 in the order of the return's sections. Each grid is read from
        /// row 0 up to NonEmptyRowCount - 1, so rows are expected to be packed at the top of a
        /// sheet. A sheet with no non-empty rows leaves its list null rather than empty.
        /// AuditDetails is the only list that is always created.
        /// </summary>
        private void GeneratePartA_GEN2(ref ITR7Json ITR7)
        {
            // Anything already in PartA_GEN2 is discarded, so calling this twice gives the same
            // result as calling it once on the current form state.
            ITR7.PartA_GEN2 = new PartA_GEN2Json();
            // The non-short-circuit | evaluates every test, which is harmless here.
            // cboAnnualReceipt and cboPartB3Ia to cboPartB3Id are read only inside this block. If
            // only those have answers, none of them is written.
            if ((cboPublicUtility.Text ?? "") != "" | (cboCommercial.Text ?? "") != "" | (cboChangeInActivitiesDuringYr.Text ?? "") != "" | (cboFreshRegSec12A.Text ?? "") != "" | (cboFirstReturnFlag.Text ?? "") != "" | (cbo22provisionFlag.Text ?? "") != "")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7 = new PartA_GEN2Json.OtherDetailsFor7Json();
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 = new PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json();
                // Three-way mapping: "Yes" gives "Y", "No" gives "N", and blank or any other text
                // gives "NA".
                if (cboPublicUtility.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "Y";
                }
                else if (cboPublicUtility.Text == "No")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "N";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "NA";
                }

                // The block is entered when the combo has text or the percentage parses above
                // zero, but the percentage is stored only on "Yes". For example, a blank combo
                // with "12.5" in the box enters the block, matches neither branch and writes
                // nothing. Conversion.Val reads only the leading number, so "12.5%" gives 12.5 and
                // "abc" gives 0.
                if ((cboCommercial.Text ?? "") != "" | Conversion.Val(txtPercntNatOfTrade.Text) > 0.0)
                {
                    if (cboCommercial.Text == "Yes")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "Y";
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade = Conversion.Val(txtPercntNatOfTrade.Text);
                    }
                    else if (cboCommercial.Text == "No")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "N";
                    }
                }

                // Same pattern as the commercial-activity answer. PercntAnyTrade is copied only on
                // "Yes", and on "No" only the flag is written.
                if ((cboAnnualReceipt.Text ?? "") != "")
                {
                    if (cboAnnualReceipt.Text == "Yes")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "Y";
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade = Conversion.Val(txtPercntAnyTrade.Text);
                    }
                    else if (cboAnnualReceipt.Text == "No")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "N";
                    }
                }

                // Each non-empty row becomes one institution entry: the trimmed name from column 0
                // and the receipts amount from column 1.
                if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst = new List<PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson>();
                    int loopTo = sprOtherDetailB1_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo; i++)
                    {
                        var AggAnnualRecptsofInst = new PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson();
                        AggAnnualRecptsofInst.NameOfTheInstitution = Strings.Trim(sprOtherDetailB1_Sheet1.Cells[i, 0].Text);
                        // Val turns the cell value into a double, with non-numeric content read as
                        // 0. That double is formatted as a string and then converted to a long, so
                        // the amount is always a whole number.
                        AggAnnualRecptsofInst.AggregateAnnualReceipts = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOtherDetailB1_Sheet1.Cells[i, 1].Value)));
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Add(AggAnnualRecptsofInst);
                    }
                }

                if ((cboChangeInActivitiesDuringYr.Text ?? "") != "")
                {
                    // IIf evaluates both arms and returns an object, hence the ToString. Any
                    // non-empty text other than "Yes" is sent as "N".
                    ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr = Conversions.ToString(Interaction.IIf(cboChangeInActivitiesDuringYr.Text == "Yes", "Y", "N"));
                }
                // Change date and fresh-registration details are sent only when activities
                // changed. A date that fails IsDate leaves DateOfChange unset rather than empty.
                if ((cboChangeInActivitiesDuringYr.Text ?? "") == "Yes")
                {
                    if (Information.IsDate(mskDateOfChange.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange = Conversions.ToDate(mskDateOfChange.Text).ToString("yyyy-MM-dd");
                    }

                    // The fresh-registration flags have no "NA" case. A blank combo is sent as "N"
                    // alongside a "Y" change flag.
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A = cboFreshRegSec12A.Text == "Yes" ? "Y" : "N";
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA = cboFreshRegGrantedUs12AA.Text == "Yes" ? "Y" : "N";
                    if (Information.IsDate(mskDateOfFreshReg.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg = Conversions.ToDate(mskDateOfFreshReg.Text).ToString("yyyy-MM-dd");
                    }
                }

                // Unlike the change flag, FirstReturnFlag is always written once the outer block
                // runs, and a blank answer becomes "N".
                if ((cboFirstReturnFlag.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "N";
                }

                if ((cbo22provisionFlag.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "N";
                }

                // The four cboPartB3 answers follow the same rule: "Yes" gives "Y" and blank or
                // anything else gives "N". They are written only when one of the six gating combos
                // at the top of the block has text.
                if ((cboPartB3Ia.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "N";
                }

                if ((cboPartB3Ib.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "N";
                }

                if ((cboPartB3Ic.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "N";
                }

                if ((cboPartB3Id.Text ?? "") == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "N";
                }
            }

            // Set on every call, whether or not the other-details block ran. Only the exact text
            // "Yes" gives "Y".
            ITR7.PartA_GEN2.LiableSec44ABflg = Conversions.ToString(Interaction.IIf(cboAuditYesNo.Text == "Yes", "Y", "N"));
            // Created before the check below, so AuditDetails is an empty list rather than null
            // when there is nothing to add.
            ITR7.PartA_GEN2.AuditDetails = new List<PartA_GEN2Json.AuditDetailsJson>();
            // Entered when the audit answer is "Yes" or the first section cell has text. With zero
            // non-empty rows, loopTo1 is -1 and the loop body never runs.
            if ((sprAuditDetails_Sheet1.Cells[0, 0].Text ?? "") != "" | cboAuditYesNo.Text == "Yes")
            {
                for (short z = 0, loopTo1 = (short)(sprAuditDetails_Sheet1.NonEmptyRowCount - 1); z <= loopTo1; z = (short)(z + 1))
                {
                    // Rows whose section is exactly "92E" are skipped entirely, so they never
                    // appear in AuditDetails even if their other columns are filled.
                    if (sprAuditDetails_Sheet1.Cells[z, 0].Text != "92E")
                    {
                        var AuditDetails = new PartA_GEN2Json.AuditDetailsJson();
                        AuditDetails.AuditedSection = sprAuditDetails_Sheet1.Cells[z, 0].Text;
                        AuditDetails.AuditFlag = Conversions.ToString(sprAuditDetails_Sheet1.Cells[z, 1].Value);
                        // An unparseable audit date is sent as an empty string.
                        // AuditReportFurnishDate below is instead left unset when its cell is not
                        // a date.
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[z, 2].Text))
                        {
                            AuditDetails.DateOfAudit = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[z, 2].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            AuditDetails.DateOfAudit = "";
                        }

                        AuditDetails.AuditorName = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 3].Text);
                        AuditDetails.AuditorMemNo = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 4].Text);
                        // Optional firm name, like the other-section description and Aadhaar
                        // columns below, is assigned only when the cell has text. Otherwise the
                        // property keeps its default instead of receiving an empty string.
                        if ((sprAuditDetails_Sheet1.Cells[z, 5].Text ?? "") != "")
                        {
                            AuditDetails.AudFrmName = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 5].Text);
                        }

                        AuditDetails.AudFrmPAN = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 6].Text);
                        // Column 7 follows the same rule as column 2: a valid date is reformatted,
                        // and anything else becomes "".
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[z, 7].Text))
                        {
                            AuditDetails.AuditDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[z, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            AuditDetails.AuditDate = "";
                        }

                        // Left unset on an invalid or blank cell, unlike the two dates above.
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[z, 8].Text))
                        {
                            AuditDetails.AuditReportFurnishDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[z, 8].Text).ToString("yyyy-MM-dd");
                        }

                        if ((sprAuditDetails_Sheet1.Cells[z, 9].Text ?? "") != "")
                        {
                            AuditDetails.OtherSectionDesc = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 9].Text);
                        }

                        if ((sprAuditDetails_Sheet1.Cells[z, 10].Text ?? "") != "")
                        {
                            AuditDetails.AudFrmAadhaar = Strings.Trim(sprAuditDetails_Sheet1.Cells[z, 10].Text);
                        }

                        ITR7.PartA_GEN2.AuditDetails.Add(AuditDetails);
                    }
                }
            }

            // The "Y" flag depends only on the sheet having a non-empty row, not on what the rows
            // contain. An empty sheet gives "N" and leaves the details list null.
            if (sprOtherAudit_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "Y";
                ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails = new List<PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson>();
                int loopTo2 = sprOtherAudit_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var LiableAnyOthThnINTActDetails = new PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson();
                    LiableAnyOthThnINTActDetails.AuditedAct = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 0].Value);
                    // TextCompare is false, so this is a case-sensitive binary comparison. Only
                    // the exact value "OTH" copies the free-text act name from column 1.
                    if (Operators.ConditionalCompareObjectEqual(sprOtherAudit_Sheet1.Cells[i, 0].Value, "OTH", false))
                    {
                        LiableAnyOthThnINTActDetails.AuditedActOther = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 1].Value);
                    }

                    LiableAnyOthThnINTActDetails.AuditedSection = sprOtherAudit_Sheet1.Cells[i, 2].Text;
                    // A cell that fails IsDate leaves DateOfAudit unset for that row.
                    if (Information.IsDate(sprOtherAudit_Sheet1.Cells[i, 3].Text))
                    {
                        LiableAnyOthThnINTActDetails.DateOfAudit = Conversions.ToDate(sprOtherAudit_Sheet1.Cells[i, 3].Text).ToString("yyyy-MM-dd");
                    }

                    ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails.Add(LiableAnyOthThnINTActDetails);
                }
            }
            else
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "N";
            }

            if (sprMember_Sheet1.NonEmptyRowCount > 0)
            {
                // One member entry is built per non-empty row of sprMember. Columns 0 to 10 map to
                // name, address parts, pin, share, PAN, Aadhaar, status, country and zip.
                ITR7.PartA_GEN2.PartnerOrMemberInfo = new List<PartA_GEN2Json.PartnerOrMemberInfoJson>();
                int loopTo3 = sprMember_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    var PartnerOrMemberInfo = new PartA_GEN2Json.PartnerOrMemberInfoJson();
                    PartnerOrMemberInfo.PartnerOrMemberName = sprMember_Sheet1.Cells[i, 0].Text;
                    PartnerOrMemberInfo.AddressDetailWithZipCode = new PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson();
                    PartnerOrMemberInfo.AddressDetailWithZipCode.AddrDetail = sprMember_Sheet1.Cells[i, 1].Text;
                    PartnerOrMemberInfo.AddressDetailWithZipCode.CityOrTownOrDistrict = sprMember_Sheet1.Cells[i, 2].Text;
                    PartnerOrMemberInfo.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprMember_Sheet1.Cells[i, 3].Text);
                    // Only text containing a hyphen sets CountryCode, and only the part after the
                    // first hyphen is kept. For example, "X-Y-Z" gives "Y".
                    if (sprMember_Sheet1.Cells[i, 9].Text.Contains("-"))
                    {
                        PartnerOrMemberInfo.AddressDetailWithZipCode.CountryCode = Strings.Split(sprMember_Sheet1.Cells[i, 9].Text, "-")[1];
                    }

                    // Val parses the pin text, and a blank cell gives 0. Math.Round uses the
                    // default to-even rounding before the cast, so a non-numeric pin is sent as 0
                    // rather than failing.
                    PartnerOrMemberInfo.AddressDetailWithZipCode.PinCode = (int)Math.Round(Conversion.Val(sprMember_Sheet1.Cells[i, 4].Text));
                    // ZipCode from column 10 is copied only when the pin column 4 has text. A row
                    // with no pin never carries a zip code.
                    if ((sprMember_Sheet1.Cells[i, 4].Text ?? "") != "")
                    {
                        PartnerOrMemberInfo.AddressDetailWithZipCode.ZipCode = sprMember_Sheet1.Cells[i, 10].Text;
                    }

                    // A share percentage that does not parse is sent as 0.
                    PartnerOrMemberInfo.SharePercentage = Conversion.Val(sprMember_Sheet1.Cells[i, 5].Text);
                    PartnerOrMemberInfo.PAN = sprMember_Sheet1.Cells[i, 6].Text;
                    PartnerOrMemberInfo.AadhaarCardNo = sprMember_Sheet1.Cells[i, 7].Text;
                    PartnerOrMemberInfo.Status = sprMember_Sheet1.Cells[i, 8].Text;
                    ITR7.PartA_GEN2.PartnerOrMemberInfo.Add(PartnerOrMemberInfo);
                }
            }

            if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percent = new List<PartA_GEN2Json.AuthorFounderDtls5percentJson>();
                int loopTo4 = sprSchLAuthorName_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    var AuthorFounderDtls5percent = new PartA_GEN2Json.AuthorFounderDtls5percentJson();
                    AuthorFounderDtls5percent.Name = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 0].Text);
                    AuthorFounderDtls5percent.Relation = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 1].Value);
                    AuthorFounderDtls5percent.ShareHoldingPercentage = Conversion.Val(sprSchLAuthorName_Sheet1.Cells[i, 2].Value);
                    AuthorFounderDtls5percent.ResidentOfIndia = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 3].Value);
                    AuthorFounderDtls5percent.UniqueIdentNumber = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 4].Value);
                    AuthorFounderDtls5percent.IDCode = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 5].Text);
                    AuthorFounderDtls5percent.Address = sprSchLAuthorName_Sheet1.Cells[i, 6].Text;
                    // MobileNo is set only when the cell value parses above zero. A blank or zero
                    // cell leaves it unset rather than sending 0.
                    if (Conversion.Val(sprSchLAuthorName_Sheet1.Cells[i, 7].Value) > 0.0)
                    {
                        AuthorFounderDtls5percent.MobileNo = Conversions.ToLong(sprSchLAuthorName_Sheet1.Cells[i, 7].Text);
                    }

                    // Email is trimmed. Blank cells give an empty string, not an unset property.
                    AuthorFounderDtls5percent.EmailAddress = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 8].Text);
                    ITR7.PartA_GEN2.AuthorFounderDtls5percent.Add(AuthorFounderDtls5percent);
                }
            }

            // Builds the second founder list from sprSchLNamePY. It has no relation or mobile
            // columns, and its percentage field is BeneficialPercentage, taken from column 5
            // through Val.
            if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd = new List<PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson>();
                int loopTo5 = sprSchLNamePY_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    var AuthorFounderDtls5percentNonInd = new PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson();
                    AuthorFounderDtls5percentNonInd.Name = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 0].Text);
                    AuthorFounderDtls5percentNonInd.ResidentOfIndia = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 1].Value);
                    AuthorFounderDtls5percentNonInd.UniqueIdentNumber = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 2].Value);
                    AuthorFounderDtls5percentNonInd.IDCode = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 3].Text);
                    AuthorFounderDtls5percentNonInd.Address = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 4].Text);
                    // Non-numeric or blank percentage values become 0.
                    AuthorFounderDtls5percentNonInd.BeneficialPercentage = Conversion.Val(sprSchLNamePY_Sheet1.Cells[i, 5].Value);
                    ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd.Add(AuthorFounderDtls5percentNonInd);
                }
            }

            // Every text column of a contribution row is trimmed, so values padded with spaces are
            // sent without them. A row is included even if only some of its columns are filled.
            if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionUs13_3bDtls = new List<PartA_GEN2Json.ContributionUs13_3bDtlsJson>();
                int loopTo6 = sprSchLContribution_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    var ContributionUs13_3bDtls = new PartA_GEN2Json.ContributionUs13_3bDtlsJson();
                    ContributionUs13_3bDtls.Name = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 0].Text);
                    ContributionUs13_3bDtls.Address = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 1].Text);
                    ContributionUs13_3bDtls.PAN = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 2].Text);
                    ContributionUs13_3bDtls.AadhaarCardNo = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 3].Text);
                    ContributionUs13_3bDtls.AadhaarEnrolmentId = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionUs13_3bDtls.Add(ContributionUs13_3bDtls);
                }
            }

            // Same five-column layout and trimming as the contribution sheet above, but written to
            // ContributionHUFDtls from sprSchLRelativesName.
            if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionHUFDtls = new List<PartA_GEN2Json.ContributionHUFDtlsJson>();
                int loopTo7 = sprSchLRelativesName_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    var ContributionHUFDtls = new PartA_GEN2Json.ContributionHUFDtlsJson();
                    ContributionHUFDtls.Name = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 0].Text);
                    ContributionHUFDtls.Address = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 1].Text);
                    ContributionHUFDtls.PAN = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 2].Text);
                    ContributionHUFDtls.AadhaarCardNo = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 3].Text);
                    ContributionHUFDtls.AadhaarEnrolmentId = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionHUFDtls.Add(ContributionHUFDtls);
                }
            }
        }
    }
}
