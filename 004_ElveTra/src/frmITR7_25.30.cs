/*
 * Builds the PartA_GEN2 section of an ITR7 return object from the form's combo boxes, text boxes
 * and FarPoint Spread sheets. The one method replaces ITR7.PartA_GEN2 with a new object and fills
 * it in a fixed order: the optional OtherDetailsFor7 block, the 44AB audit flag and audit rows,
 * audits under other laws, member rows, then four lists of author, founder and contributor rows.
 * Combo text becomes "Y"/"N" codes, valid dates become yyyy-MM-dd strings, and numeric cells go
 * through Conversion.Val. Every sheet loop uses the counter i, which is not declared in the
 * method, so the call leaves that variable changed.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// Takes the return by ref and assigns a new PartA_GEN2 to it, so anything an earlier call
        /// put in that section is dropped. The rest of ITR7 is not touched. Every text test uses
        /// Operators.CompareString with binary matching, which is case-sensitive. Only the exact
        /// text "Yes" or "No" counts, so "yes" is treated like any other value.
        /// </summary>
        private void GeneratePartA_GEN2(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            ITR7.PartA_GEN2 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json();
            // The six tests are joined with the non-short-circuit |, so all of them are evaluated.
            // OtherDetailsFor7 is built only when at least one of these six combos has text. The
            // annual-receipt combo, the trade percent and the four PartB3I combos are read inside
            // this block. They are ignored when all six combos are empty.
            if (Operators.CompareString(cboPublicUtility.Text, "", false) != 0 | Operators.CompareString(cboCommercial.Text, "", false) != 0 | Operators.CompareString(cboChangeInActivitiesDuringYr.Text, "", false) != 0 | Operators.CompareString(cboFreshRegSec12A.Text, "", false) != 0 | Operators.CompareString(cboFirstReturnFlag.Text, "", false) != 0 | Operators.CompareString(cbo22provisionFlag.Text, "", false) != 0)
            {
                ITR7.PartA_GEN2.OtherDetailsFor7 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json();
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json();
                // Three-way mapping: "Yes" gives Y, "No" gives N, and anything else gives NA,
                // including an empty combo (possible when another of the six combos caused entry).
                if (Operators.CompareString(cboPublicUtility.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "Y";
                }
                else if (Operators.CompareString(cboPublicUtility.Text, "No", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "N";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "NA";
                }
                // The block is entered when the combo has text or the percent is positive. Only
                // "Yes" or "No" writes anything, so an empty combo with a percent of 12 emits
                // nothing. The percent is stored only with "Yes".
                if (Operators.CompareString(cboCommercial.Text, "", false) != 0 | Conversion.Val(txtPercntNatOfTrade.Text) > 0d)
                {
                    if (Operators.CompareString(cboCommercial.Text, "Yes", false) == 0)
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "Y";
                        // Conversion.Val reads leading numeric characters and stops at the first
                        // character it cannot use, so "12.5%" gives 12.5 and text with no leading
                        // number gives 0.
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade = Conversion.Val(txtPercntNatOfTrade.Text);
                    }
                    else if (Operators.CompareString(cboCommercial.Text, "No", false) == 0)
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "N";
                    }
                }
                // Same pattern as the commercial combo. The percent from txtPercntAnyTrade is
                // stored only when the answer is "Yes", and any other non-empty text writes
                // nothing.
                if (Operators.CompareString(cboAnnualReceipt.Text, "", false) != 0)
                {
                    if (Operators.CompareString(cboAnnualReceipt.Text, "Yes", false) == 0)
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "Y";
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade = Conversion.Val(txtPercntAnyTrade.Text);
                    }
                    else if (Operators.CompareString(cboAnnualReceipt.Text, "No", false) == 0)
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "N";
                    }
                }
                // Rows 0 through NonEmptyRowCount - 1 are read in order. The list is created only
                // when the sheet reports at least one row, otherwise the property keeps whatever
                // the new object gave it.
                if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson>();
                    int loopTo = sprOtherDetailB1_Sheet1.NonEmptyRowCount - 1;
                    // i must be reset here because every sheet loop in this method shares it.
                    i = 0;
                    while (i <= loopTo)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson AnnualRcpt = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson();
                        AnnualRcpt.NameOfTheInstitution = Strings.Trim(sprOtherDetailB1_Sheet1.Cells[i, 0].Text);
                        // The cell value is converted to a double by Val, turned to a string, then
                        // converted to a whole number, so 1500.6 becomes 1501.
                        AnnualRcpt.AggregateAnnualReceipts = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherDetailB1_Sheet1.Cells[i, 1].Value))));
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Add(AnnualRcpt);
                        i = i + 1;
                    }
                }
                if (Operators.CompareString(cboChangeInActivitiesDuringYr.Text, "", false) != 0)
                {
                    // Interaction.IIf returns an Object, hence the ToString wrapper. Any non-empty
                    // text other than "Yes" gives "N".
                    ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(cboChangeInActivitiesDuringYr.Text, "Yes", false) == 0, "Y", "N")));
                }
                // Date of change, both fresh-registration flags and the fresh-registration date
                // are written only when the activity-change answer is exactly "Yes". The two flags
                // are then always Y or N.
                if (Operators.CompareString(cboChangeInActivitiesDuringYr.Text, "Yes", false) == 0)
                {
                    // IsDate and ToDate parse with the current culture. A date that fails to parse
                    // is silently left unset rather than written as an empty string. A parsed 31
                    // March 2024 is written as "2024-03-31".
                    if (Information.IsDate(mskDateOfChange.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange = Conversions.ToDate(mskDateOfChange.Text).ToString("yyyy-MM-dd");
                    }
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A = Operators.CompareString(cboFreshRegSec12A.Text, "Yes", false) == 0 ? "Y" : "N";
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA = Operators.CompareString(cboFreshRegGrantedUs12AA.Text, "Yes", false) == 0 ? "Y" : "N";
                    if (Information.IsDate(mskDateOfFreshReg.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg = Conversions.ToDate(mskDateOfFreshReg.Text).ToString("yyyy-MM-dd");
                    }
                }
                // These six flags are always written once the block is entered. Any value other
                // than exactly "Yes", including an empty combo, becomes "N".
                if (Operators.CompareString(cboFirstReturnFlag.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "N";
                }
                if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "N";
                }
                if (Operators.CompareString(cboPartB3Ia.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "N";
                }
                if (Operators.CompareString(cboPartB3Ib.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "N";
                }
                if (Operators.CompareString(cboPartB3Ic.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "N";
                }
                if (Operators.CompareString(cboPartB3Id.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "N";
                }
            }
            // Written on every call, outside the OtherDetailsFor7 condition. An empty or
            // unexpected audit combo gives "N".
            ITR7.PartA_GEN2.LiableSec44ABflg = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(cboAuditYesNo.Text, "Yes", false) == 0, "Y", "N")));
            // The audit list is always created, even when no rows end up added.
            ITR7.PartA_GEN2.AuditDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson>();
            // Rows are read when the first cell of row 0 has text or the audit answer is "Yes".
            // With an empty sheet and "Yes", NonEmptyRowCount is 0, loopTo1 is -1 and the loop
            // does nothing.
            if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[0, 0].Text, "", false) != 0 | Operators.CompareString(cboAuditYesNo.Text, "Yes", false) == 0)
            {
                // The count is narrowed to short in a checked context. More than 32768 rows would
                // throw an OverflowException rather than wrap.
                int loopTo1 = checked((short)(sprAuditDetails_Sheet1.NonEmptyRowCount - 1));
                for (short arow = 0; arow <= loopTo1; arow = checked((short)(arow + 1)))
                {
                    // Rows whose section cell is exactly "92E" are skipped, so they never appear
                    // in AuditDetails.
                    if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 0].Text, "92E", false) != 0)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson audDetails = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson();
                        audDetails.AuditedSection = sprAuditDetails_Sheet1.Cells[arow, 0].Text;
                        audDetails.AuditFlag = Conversions.ToString(sprAuditDetails_Sheet1.Cells[arow, 1].Value);
                        // The two date columns 2 and 7 fall back to an empty string when the text
                        // is not a date. Column 8 below is left unset instead.
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[arow, 2].Text))
                        {
                            audDetails.DateOfAudit = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[arow, 2].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            audDetails.DateOfAudit = "";
                        }
                        audDetails.AuditorName = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 3].Text);
                        audDetails.AuditorMemNo = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 4].Text);
                        // Firm name, other-section description, firm Aadhaar, acknowledgement
                        // number and UDIN are copied only when their cells have text, so blank
                        // cells leave those properties untouched.
                        if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 5].Text, "", false) != 0)
                        {
                            audDetails.AudFrmName = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 5].Text);
                        }
                        audDetails.AudFrmPAN = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 6].Text);
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[arow, 7].Text))
                        {
                            audDetails.AuditDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[arow, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            audDetails.AuditDate = "";
                        }
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[arow, 8].Text))
                        {
                            audDetails.AuditReportFurnishDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[arow, 8].Text).ToString("yyyy-MM-dd");
                        }
                        if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 9].Text, "", false) != 0)
                        {
                            audDetails.OtherSectionDesc = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 9].Text);
                        }
                        if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 10].Text, "", false) != 0)
                        {
                            audDetails.AudFrmAadhaar = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 10].Text);
                        }
                        if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 11].Text, "", false) != 0)
                        {
                            // Val takes the leading number, Math.Round uses banker's rounding, and
                            // the checked cast throws OverflowException for values outside the
                            // long range. For example, "123456789012345abc" yields
                            // 123456789012345.
                            audDetails.AckNumAudtRpt = checked((long)Math.Round(Conversion.Val(sprAuditDetails_Sheet1.Cells[arow, 11].Text)));
                        }
                        if (Operators.CompareString(sprAuditDetails_Sheet1.Cells[arow, 12].Text, "", false) != 0)
                        {
                            audDetails.UDIN = Strings.Trim(sprAuditDetails_Sheet1.Cells[arow, 12].Text);
                        }
                        ITR7.PartA_GEN2.AuditDetails.Add(audDetails);
                    }
                }
            }
            // The flag is "Y" exactly when the sheet has rows, and the details list exists only in
            // that case. An empty sheet gives "N" and no list.
            if (sprOtherAudit_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "Y";
                ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson>();
                int loopTo2 = sprOtherAudit_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo2)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson OtherAude = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson();
                    // AuditedAct uses the cell's Value rather than its display Text, so it records
                    // the stored item of the cell.
                    OtherAude.AuditedAct = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 0].Value);
                    // The free-text act name in column 1 is copied only when column 0 holds "OTH".
                    // For any other act that column is ignored.
                    if (Operators.ConditionalCompareObjectEqual(sprOtherAudit_Sheet1.Cells[i, 0].Value, "OTH", false))
                    {
                        OtherAude.AuditedActOther = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 1].Value);
                    }
                    OtherAude.AuditedSection = sprOtherAudit_Sheet1.Cells[i, 2].Text;
                    if (Information.IsDate(sprOtherAudit_Sheet1.Cells[i, 3].Text))
                    {
                        OtherAude.DateOfAudit = Conversions.ToDate(sprOtherAudit_Sheet1.Cells[i, 3].Text).ToString("yyyy-MM-dd");
                    }
                    ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails.Add(OtherAude);
                    i = i + 1;
                }
            }
            else
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "N";
            }
            if (sprMember_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.PartnerOrMemberInfo = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson>();
                int loopTo3 = sprMember_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo3)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson Member = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson();
                    Member.PartnerOrMemberName = sprMember_Sheet1.Cells[i, 0].Text;
                    Member.AddressDetailWithZipCode = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson();
                    Member.AddressDetailWithZipCode.AddrDetail = sprMember_Sheet1.Cells[i, 1].Text;
                    Member.AddressDetailWithZipCode.CityOrTownOrDistrict = sprMember_Sheet1.Cells[i, 2].Text;
                    // State text is passed through EncodeState before storing, while city and
                    // address are copied raw without trimming.
                    Member.AddressDetailWithZipCode.StateCode = EncodeState(sprMember_Sheet1.Cells[i, 3].Text);
                    // CountryCode is taken only when column 9 contains a dash, and it is the piece
                    // after the first dash. "AB-CD" gives "CD", and "AB-CD-EF" also gives "CD".
                    // Without a dash the property is left unset.
                    if (sprMember_Sheet1.Cells[i, 9].Text.Contains("-"))
                    {
                        Member.AddressDetailWithZipCode.CountryCode = Strings.Split(sprMember_Sheet1.Cells[i, 9].Text, "-", -1, CompareMethod.Binary)[1];
                    }
                    // The pin comes from column 4 via Val, rounding and a checked int cast. An
                    // empty cell gives 0, and a value beyond the int range throws
                    // OverflowException.
                    Member.AddressDetailWithZipCode.PinCode = checked((int)Math.Round(Conversion.Val(sprMember_Sheet1.Cells[i, 4].Text)));
                    // ZipCode is copied from column 10 only when column 4 has text.
                    if (Operators.CompareString(sprMember_Sheet1.Cells[i, 4].Text, "", false) != 0)
                    {
                        Member.AddressDetailWithZipCode.ZipCode = sprMember_Sheet1.Cells[i, 10].Text;
                    }
                    // The share percentage uses Val, so a blank cell gives 0 rather than an error.
                    // The PAN, Aadhaar and status cells are copied without trimming.
                    Member.SharePercentage = Conversion.Val(sprMember_Sheet1.Cells[i, 5].Text);
                    Member.PAN = sprMember_Sheet1.Cells[i, 6].Text;
                    Member.AadhaarCardNo = sprMember_Sheet1.Cells[i, 7].Text;
                    Member.Status = sprMember_Sheet1.Cells[i, 8].Text;
                    ITR7.PartA_GEN2.PartnerOrMemberInfo.Add(Member);
                    i = i + 1;
                }
            }
            // One entry per row of the author/founder sheet. Columns 1, 3 and 4 are read from the
            // cell Value, while the others use the trimmed or raw Text.
            if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percent = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson>();
                int loopTo4 = sprSchLAuthorName_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo4)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson CharitableInsti = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson();
                    CharitableInsti.Name = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 0].Text);
                    CharitableInsti.Relation = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 1].Value);
                    // GetObjectValue unboxes the cell's object before Val converts it, giving 0
                    // when Val finds no leading number.
                    CharitableInsti.ShareHoldingPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 2].Value));
                    CharitableInsti.ResidentOfIndia = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 3].Value);
                    CharitableInsti.UniqueIdentNumber = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 4].Value);
                    CharitableInsti.IDCode = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 5].Text);
                    CharitableInsti.Address = sprSchLAuthorName_Sheet1.Cells[i, 6].Text;
                    // The mobile number is stored only when the cell value is positive under Val.
                    // The conversion then uses the cell Text, which must parse fully as a number
                    // or ToLong throws.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 7].Value)) > 0d)
                    {
                        CharitableInsti.MobileNo = Conversions.ToLong(sprSchLAuthorName_Sheet1.Cells[i, 7].Text);
                    }
                    CharitableInsti.EmailAddress = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 8].Text);
                    ITR7.PartA_GEN2.AuthorFounderDtls5percent.Add(CharitableInsti);
                    i = i + 1;
                }
            }
            // Same row-by-row pattern for the second author/founder sheet. Here the address is
            // trimmed, and the percentage comes from column 5 through Val.
            if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson>();
                int loopTo5 = sprSchLNamePY_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo5)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson NonIndAuthorFounder = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson();
                    NonIndAuthorFounder.Name = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 0].Text);
                    NonIndAuthorFounder.ResidentOfIndia = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 1].Value);
                    NonIndAuthorFounder.UniqueIdentNumber = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 2].Value);
                    NonIndAuthorFounder.IDCode = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 3].Text);
                    NonIndAuthorFounder.Address = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 4].Text);
                    NonIndAuthorFounder.BeneficialPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLNamePY_Sheet1.Cells[i, 5].Value));
                    ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd.Add(NonIndAuthorFounder);
                    i = i + 1;
                }
            }
            // Each contribution row copies five trimmed text columns with no validation, so empty
            // cells become empty strings rather than being omitted.
            if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionUs13_3bDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson>();
                int loopTo6 = sprSchLContribution_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo6)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson Contribution = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson();
                    Contribution.Name = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 0].Text);
                    Contribution.Address = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 1].Text);
                    Contribution.PAN = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 2].Text);
                    Contribution.AadhaarCardNo = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 3].Text);
                    Contribution.AadhaarEnrolmentId = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionUs13_3bDtls.Add(Contribution);
                    i = i + 1;
                }
            }
            // Mirrors the contribution loop for the relatives sheet. It fills ContributionHUFDtls
            // from the same five column positions, and the list exists only when that sheet has
            // rows.
            if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionHUFDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson>();
                int loopTo7 = sprSchLRelativesName_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= loopTo7)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson ContributionHUF = new BriteRex.API21.ITR7_25MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson();
                    ContributionHUF.Name = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 0].Text);
                    ContributionHUF.Address = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 1].Text);
                    ContributionHUF.PAN = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 2].Text);
                    ContributionHUF.AadhaarCardNo = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 3].Text);
                    ContributionHUF.AadhaarEnrolmentId = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionHUFDtls.Add(ContributionHUF);
                    i = i + 1;
                }
            }
        }
    }
}
