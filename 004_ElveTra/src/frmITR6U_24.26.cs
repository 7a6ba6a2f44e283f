/*
 * Copies the PartA_GEN2For6 section of an already deserialized ITR6JSon object onto this form's
 * combo boxes, text boxes, check boxes and FarPoint Spread sheets. Single "Y"/"N" style flags
 * become "Yes"/"No" texts or selected indexes, date strings are reparsed and rewritten in a
 * day-first layout, and each list in the section becomes consecutive rows of its own sheet. A
 * single class field, i, is reused as the row counter for every sheet and reset before each list.
 * Data only flows from the JSON object into the controls, and every control and sheet must already
 * exist when the method runs.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using ElveTra;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using Newtonsoft.Json;
namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Works through the section top to bottom: the scalar flags, then the audit block, then
        /// one list per sheet, and finally the fixed nature-of-company rows. ITR6 is taken by ref
        /// but only read here; nothing is assigned back to it. A block whose object or list is null
        /// is skipped, so its controls and rows keep whatever they already held.
        /// </summary>
        private void ImportPartA_GEN2(ref ITR6JSon ITR6)
        {
            // Operators.CompareString with a last argument of false is a case-sensitive, binary VB
            // comparison that treats a null string as empty. So only an exact "Y" selects "Yes",
            // and null, "y" or any other value falls through to "No".
            if (Operators.CompareString(ITR6.PartA_GEN2For6.LiableSec44AAflg, "Y", false) == 0)
            {
                cboSec44AAYesNo.Text = "Yes";
            }
            else
            {
                cboSec44AAYesNo.Text = "No";
            }
            if (Operators.CompareString(ITR6.PartA_GEN2For6.IncDclrdUs, "Y", false) == 0)
            {
                cboIncDclrdUs.Text = "Yes";
            }
            else
            {
                cboIncDclrdUs.Text = "No";
            }
            // This is a three-way flag mapped to combo positions: "Y" selects index 0, "N" selects
            // index 1 and "M" selects index 2. Anything else, including null or an empty string,
            // also selects index 1, so a missing value shows the same as "N".
            if (Operators.CompareString(ITR6.PartA_GEN2For6.TotalSalesExcOneCr, "Y", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR6.PartA_GEN2For6.TotalSalesExcOneCr, "N", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1;
            }
            else if (Operators.CompareString(ITR6.PartA_GEN2For6.TotalSalesExcOneCr, "M", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 2;
            }
            else
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1;
            }
            if (Operators.CompareString(ITR6.PartA_GEN2For6.AgrOFAllAmtsRcvd, "Y", false) == 0)
            {
                cboAgrOFAllAmtsRcvd.Text = "Yes";
            }
            else
            {
                cboAgrOFAllAmtsRcvd.Text = "No";
            }
            if (Operators.CompareString(ITR6.PartA_GEN2For6.AgrOFAllPayMade, "Y", false) == 0)
            {
                cboAgrOFAllPayMade.Text = "Yes";
            }
            else
            {
                cboAgrOFAllPayMade.Text = "No";
            }
            if (Operators.CompareString(ITR6.PartA_GEN2For6.LiableSec44ABflg, "Y", false) == 0)
            {
                cboSec44ABabYesNo.Text = "Yes";
            }
            else
            {
                cboSec44ABabYesNo.Text = "No";
            }

            // Like the flags above, anything other than an exact "Y" leaves this combo on "No".
            if (Operators.CompareString(ITR6.PartA_GEN2For6.AuditedByAccountantFlg, "Y", false) == 0)
            {
                cboAccountant.Text = "Yes";
            }
            else
            {
                cboAccountant.Text = "No";
            }
            // Every auditor text box is filled only when AuditInfo is present. When it is null
            // these boxes keep their previous contents rather than being cleared.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditInfo))
            {
                // Information.IsDate guards the conversion, so a date string that cannot be parsed
                // leaves the masked box unchanged instead of throwing.
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate))
                {
                    // Conversions.ToDate parses using the current culture, and "/" in a custom
                    // format is the culture's date separator. For example, a value of 2024-03-05
                    // becomes "05/03/2024" where the separator is "/".
                    mskFurnishingDate.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
                }
                txtAuditorName.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorMemNo;
                txtAuditFirmRegNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmRegNo;
                txtAuditorNameProprietorshipFirm.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmAadhaar;
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate).ToString("dd/MM/yyyy");
                }
                // Conversions.ToString turns the acknowledgement number into text whatever its
                // underlying type, so the text box can take it directly.
                txtAuditReportAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR6.PartA_GEN2For6.AuditInfo.UDIN;
            }
            // The check box is set only when the flag is not null. A null flag leaves chk92E in
            // its current state, while a non-null value checks it only for an exact "Y".
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.LiableSec92Eflg))
            {
                chk92E.Checked = Operators.CompareString(ITR6.PartA_GEN2For6.LiableSec92Eflg, "Y", false) == 0;
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails92E))
            {
                {
                    // Only a non-empty DateOfAudit is converted. Because CompareString treats null
                    // as empty, a null date also skips the conversion and leaves msk92E as it was.
                    if (Operators.CompareString(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit, "", false) != 0)
                    {
                        // This date is written with dashes ("dd-MM-yyyy") through Strings.Format,
                        // unlike the slash pattern used for the other dates in this method.
                        msk92E.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit), "dd-MM-yyyy");
                    }
                    txt92EAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditDetails92E.AckNum92E);
                }
            }
            // Unlike chk92E, this check box is always assigned: it is checked only for an exact
            // "Y" and unchecked otherwise, including when the flag is null.
            chkAccountAuditFlag.Checked = Operators.CompareString(ITR6.PartA_GEN2For6.AccountAuditFlag, "Y", false) == 0;
            //====Spread====//
            i = 0;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails))
            {
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.AuditDetailsJSon aud in ITR6.PartA_GEN2For6.AuditDetails)
                {
                    // The sheet grows by one row whenever the row about to be filled is the last
                    // one, so a blank row is always left after the data. For example, with
                    // RowCount 1, i = 0 gives 0 >= 0, RowCount becomes 2, and row 0 is filled.
                    // Rows that already exist are overwritten in place and are not cleared first.
                    if ((i >= sprAuditSec_Sheet1.RowCount - 1))
                        sprAuditSec_Sheet1.RowCount += 1;
                    sprAuditSec_Sheet1.Cells[i, 0].Text = aud.AuditedSection;
                    sprAuditSec_Sheet1.Cells[i, 1].Text = aud.AnyOtherSection;
                    // Column 2 of the audit sheet gets "Yes" only for an exact "Y" in AuditFlag
                    // and "No" for anything else.
                    sprAuditSec_Sheet1.Cells[i, 2].Value = (Operators.CompareString(aud.AuditFlag, "Y", false) == 0 ? "Yes" : "No");
                    // The audit date cell is filled only when the string parses as a date, so an
                    // unparseable value leaves that cell as it was.
                    if (Information.IsDate(aud.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[i, 3].Text = Conversions.ToDate(aud.DateOfAudit).ToString("dd/MM/yyyy");
                    }
                    sprAuditSec_Sheet1.Cells[i, 2].Value = (aud.AckNumOth);
                    i++;
                }
            }
            i = 0;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditReportDetails))
            {
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.AuditReportDetailsJSon ard in ITR6.PartA_GEN2For6.AuditReportDetails)
                {
                    if ((i >= sprAuditReport_Sheet1.RowCount - 1))
                        sprAuditReport_Sheet1.RowCount += 1;
                    // The columns are written out of order: the act goes in column 0, the section
                    // in 1, the Yes/No flag in 2, the date in 3, and the free-text other act in 4.
                    sprAuditReport_Sheet1.Cells[i, 0].Value = (ard.AuditReportAct);
                    sprAuditReport_Sheet1.Cells[i, 4].Text = ard.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[i, 1].Text = ard.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[i, 2].Value = (Operators.CompareString(ard.OtherITActFlag, "Y", false) == 0 ? "Yes" : "No");
                    if (Information.IsDate(ard.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[i, 3].Text = Conversions.ToDate(ard.AuditReportDate).ToString("dd/MM/yyyy");
                    }
                    i++;
                }
            }
            // When HoldingStatus is null, the holding-status combo and both the holding and
            // subsidiary sheets are left untouched.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus))
            {
                if (Operators.CompareString(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg, "", false) != 0)
                {
                    // The flag is read as a 1-based number and shifted to the combo's 0-based
                    // index, so "1" selects index 0 and "3" selects index 2. An empty or null flag
                    // leaves the current selection.
                    cboHoldingStatus.SelectedIndex = Conversions.ToInteger(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg) - 1;
                }

                // The row counter is reset before the null check here, whereas the subsidiary
                // block below resets it inside its own check. Both loops still start at row 0.
                i = 0;
                if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail))
                {
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon holdComp in ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail)
                    {
                        if ((i >= sprHoldingStatus_Sheet1.RowCount - 1))
                            sprHoldingStatus_Sheet1.RowCount += 1;
                        // In the holding and subsidiary sheets the PAN goes in column 0 and the
                        // name in column 1. The address parts fill columns 2 to 5, the share
                        // percent column 6, the country columns 7 and 8, and the zip code column
                        // 9.
                        sprHoldingStatus_Sheet1.Cells[i, 1].Text = holdComp.CompDetails.CompName;
                        sprHoldingStatus_Sheet1.Cells[i, 0].Text = holdComp.CompDetails.CompPAN;
                        sprHoldingStatus_Sheet1.Cells[i, 2].Text = holdComp.CompDetails.AddressDetailWithZipCode.AddrDetail;
                        sprHoldingStatus_Sheet1.Cells[i, 3].Text = holdComp.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        // The state column holds whatever TPITRMod1.DecodeState returns for the
                        // stored state code, not the raw code itself.
                        sprHoldingStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(holdComp.CompDetails.AddressDetailWithZipCode.StateCode);
                        sprHoldingStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(holdComp.CompDetails.AddressDetailWithZipCode.PinCode);
                        // Column 7 joins the name returned by TPITRMod1.GetCountryName with the
                        // code, as "name-code". Column 8 keeps the bare code, so a country code of
                        // 91 gives "<name>-91" in column 7 and "91" in column 8.
                        sprHoldingStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(holdComp.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + holdComp.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
                        sprHoldingStatus_Sheet1.Cells[i, 8].Text = holdComp.CompDetails.AddressDetailWithZipCode.CountryCode;
                        sprHoldingStatus_Sheet1.Cells[i, 9].Text = holdComp.CompDetails.AddressDetailWithZipCode.ZipCode;
                        // The share percent is written as Conversions.ToString gives it, with no
                        // rounding or formatting.
                        sprHoldingStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(holdComp.CompDetails.CompSharePercent);
                        i++;
                    }
                }
                if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail))
                {
                    // The subsidiary rows use the same column layout as the holding rows above, on
                    // their own sheet.
                    i = 0;
                    foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon subsid in ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail)
                    {
                        if ((i >= sprSubsidaryStatus_Sheet1.RowCount - 1))
                            sprSubsidaryStatus_Sheet1.RowCount += 1;
                        sprSubsidaryStatus_Sheet1.Cells[i, 1].Text = subsid.CompDetails.CompName;
                        sprSubsidaryStatus_Sheet1.Cells[i, 0].Text = subsid.CompDetails.CompPAN;
                        sprSubsidaryStatus_Sheet1.Cells[i, 2].Text = subsid.CompDetails.AddressDetailWithZipCode.AddrDetail;
                        sprSubsidaryStatus_Sheet1.Cells[i, 3].Text = subsid.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprSubsidaryStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(subsid.CompDetails.AddressDetailWithZipCode.StateCode);
                        sprSubsidaryStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(subsid.CompDetails.AddressDetailWithZipCode.PinCode);
                        sprSubsidaryStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(subsid.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + subsid.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
                        sprSubsidaryStatus_Sheet1.Cells[i, 8].Text = subsid.CompDetails.AddressDetailWithZipCode.CountryCode;
                        sprSubsidaryStatus_Sheet1.Cells[i, 9].Text = subsid.CompDetails.AddressDetailWithZipCode.ZipCode;
                        sprSubsidaryStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(subsid.CompDetails.CompSharePercent);
                        i++;
                    }
                }
            }

            i = 0;
            // orgType is declared once outside the loop and filled per row from BusOrgType before
            // it is written to column 0.
            string orgType = null;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.BusOrganisation))
            {
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.BusOrganisationJSon bo in ITR6.PartA_GEN2For6.BusOrganisation)
                {
                    if ((i >= sprBusiness_Sheet1.RowCount - 1))
                        sprBusiness_Sheet1.RowCount += 1;
                    // Matching is exact and case-sensitive on the upper-case codes, which are
                    // shown as title-case labels such as "AMALGAMATED" becoming "Amalgamated".
                    if (Operators.CompareString(bo.BusOrgType, "AMALGAMATING", false) == 0)
                    {
                        orgType = "Amalgamating";
                    }
                    else if (Operators.CompareString(bo.BusOrgType, "AMALGAMATED", false) == 0)
                    {
                        orgType = "Amalgamated";
                    }
                    else if (Operators.CompareString(bo.BusOrgType, "DEMERGED", false) == 0)
                    {
                        orgType = "Demerged";
                    }
                    else if (Operators.CompareString(bo.BusOrgType, "RESULTING", false) == 0)
                    {
                        orgType = "Resulting";
                    }
                    sprBusiness_Sheet1.Cells[i, 0].Text = orgType;
                    // In the business sheet the type is column 0, the PAN column 1 and the name
                    // column 2. The address fills columns 3 to 5, the PIN column 6, the country
                    // columns 7 and 8, the zip code column 9 and the date column 10.
                    sprBusiness_Sheet1.Cells[i, 2].Text = bo.CompName;
                    sprBusiness_Sheet1.Cells[i, 1].Text = bo.BusOrgPAN;
                    sprBusiness_Sheet1.Cells[i, 3].Text = bo.AddressDetailWithZipCode.AddrDetail;
                    sprBusiness_Sheet1.Cells[i, 4].Text = bo.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprBusiness_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(bo.AddressDetailWithZipCode.StateCode);
                    sprBusiness_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(bo.AddressDetailWithZipCode.CountryCode) + "-" + bo.AddressDetailWithZipCode.CountryCode.ToString();
                    sprBusiness_Sheet1.Cells[i, 8].Text = bo.AddressDetailWithZipCode.CountryCode;
                    sprBusiness_Sheet1.Cells[i, 6].Text = Conversions.ToString(bo.AddressDetailWithZipCode.PinCode);
                    sprBusiness_Sheet1.Cells[i, 9].Text = bo.AddressDetailWithZipCode.ZipCode;
                    if (Information.IsDate(bo.DateOfBusinessOrg))
                    {
                        sprBusiness_Sheet1.Cells[i, 10].Text = Conversions.ToDate(bo.DateOfBusinessOrg).ToString("dd/MM/yyyy");
                    }
                    i++;
                }
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.KeyPersons))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.KeyPersonsJSon kp in ITR6.PartA_GEN2For6.KeyPersons)
                {
                    if ((i >= sprKeyPersons_Sheet1.RowCount - 1))
                        sprKeyPersons_Sheet1.RowCount += 1;
                    sprKeyPersons_Sheet1.Cells[i, 0].Text = kp.PersonName;
                    // Designation codes are matched exactly and expanded to full titles in column
                    // 1. A code outside these seven leaves that cell with whatever it already
                    // held.
                    if (Operators.CompareString(kp.Designation, "MD", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Managing Director";
                    }
                    else if (Operators.CompareString(kp.Designation, "DIR", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Director";
                    }
                    else if (Operators.CompareString(kp.Designation, "SEC", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Secretary";
                    }
                    else if (Operators.CompareString(kp.Designation, "CEO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Executive Officer";
                    }
                    else if (Operators.CompareString(kp.Designation, "CFO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Financial officer";
                    }
                    else if (Operators.CompareString(kp.Designation, "MGR", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Manager";
                    }
                    else if (Operators.CompareString(kp.Designation, "OPO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Any other Principal Officer";
                    }
                    // The key-persons sheet puts the name in 0, the designation in 1 and the PAN
                    // in 2. The address goes in 3 to 6, the DirectorIdNo in 7, the country pair in
                    // 8 and 9, the zip code in 10 and the Aadhaar number in 11.
                    sprKeyPersons_Sheet1.Cells[i, 3].Text = kp.AddressDetailWithZipCode.AddrDetail;
                    sprKeyPersons_Sheet1.Cells[i, 4].Text = kp.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprKeyPersons_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(kp.AddressDetailWithZipCode.StateCode);
                    sprKeyPersons_Sheet1.Cells[i, 8].Text = TPITRMod1.GetCountryName(kp.AddressDetailWithZipCode.CountryCode) + "-" + kp.AddressDetailWithZipCode.CountryCode.ToString();
                    sprKeyPersons_Sheet1.Cells[i, 9].Text = kp.AddressDetailWithZipCode.CountryCode;
                    sprKeyPersons_Sheet1.Cells[i, 6].Text = Conversions.ToString(kp.AddressDetailWithZipCode.PinCode);
                    sprKeyPersons_Sheet1.Cells[i, 10].Text = kp.AddressDetailWithZipCode.ZipCode;
                    sprKeyPersons_Sheet1.Cells[i, 2].Text = kp.KeyPerPAN;
                    sprKeyPersons_Sheet1.Cells[i, 11].Text = kp.KeyPersnAadhaar;
                    sprKeyPersons_Sheet1.Cells[i, 7].Text = kp.DirectorIdNo;
                    i++;
                }
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.ShareHolderInfo))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.ShareHolderInfoJSon sh in ITR6.PartA_GEN2For6.ShareHolderInfo)
                {
                    if ((i >= sprShareHolder_Sheet1.RowCount - 1))
                        sprShareHolder_Sheet1.RowCount += 1;
                    sprShareHolder_Sheet1.Cells[i, 0].Text = sh.ShareHolderInfoName;
                    sprShareHolder_Sheet1.Cells[i, 1].Text = sh.ShareHolderPAN;
                    // The shareholder and ownership sheets share one layout: name 0, PAN 1,
                    // address 2 to 5, percent 6, country pair 7 and 8, zip code 9 and Aadhaar
                    // number 10.
                    sprShareHolder_Sheet1.Cells[i, 10].Text = sh.ShareHolderAadhaar;
                    sprShareHolder_Sheet1.Cells[i, 2].Text = sh.AddressDetailWithZipCode.AddrDetail;
                    sprShareHolder_Sheet1.Cells[i, 3].Text = sh.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprShareHolder_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(sh.AddressDetailWithZipCode.StateCode);
                    sprShareHolder_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(sh.AddressDetailWithZipCode.CountryCode) + "-" + sh.AddressDetailWithZipCode.CountryCode.ToString();
                    sprShareHolder_Sheet1.Cells[i, 8].Text = sh.AddressDetailWithZipCode.CountryCode;
                    sprShareHolder_Sheet1.Cells[i, 5].Text = Conversions.ToString(sh.AddressDetailWithZipCode.PinCode);
                    sprShareHolder_Sheet1.Cells[i, 9].Text = sh.AddressDetailWithZipCode.ZipCode;
                    // Conversion.Val reads the leading numeric part of the string as a Double
                    // before it is turned back into text. For example, "25.50" is shown as "25.5",
                    // "12abc" as "12", and text with no leading digits as "0".
                    sprShareHolder_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(sh.PercentageOfShare));
                    i++;
                }
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.OwnershipInfo))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.OwnershipInfoJSon ow in ITR6.PartA_GEN2For6.OwnershipInfo)
                {
                    if ((i >= sprOwnership_Sheet1.RowCount - 1))
                        sprOwnership_Sheet1.RowCount += 1;
                    sprOwnership_Sheet1.Cells[i, 0].Text = ow.OwnerName;
                    sprOwnership_Sheet1.Cells[i, 1].Text = ow.OwnerPAN;
                    sprOwnership_Sheet1.Cells[i, 10].Text = ow.OwnerAadhaar;
                    sprOwnership_Sheet1.Cells[i, 2].Text = ow.AddressDetailWithZipCode.AddrDetail;
                    sprOwnership_Sheet1.Cells[i, 3].Text = ow.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprOwnership_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(ow.AddressDetailWithZipCode.StateCode);
                    sprOwnership_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(ow.AddressDetailWithZipCode.CountryCode) + "-" + ow.AddressDetailWithZipCode.CountryCode.ToString();
                    sprOwnership_Sheet1.Cells[i, 8].Text = ow.AddressDetailWithZipCode.CountryCode;
                    sprOwnership_Sheet1.Cells[i, 5].Text = Conversions.ToString(ow.AddressDetailWithZipCode.PinCode);
                    sprOwnership_Sheet1.Cells[i, 9].Text = ow.AddressDetailWithZipCode.ZipCode;
                    // Ownership percentages go through the same Val step as shareholder
                    // percentages, so they are normalised in the same way.
                    sprOwnership_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(ow.PercentageOfShare));
                    i++;
                }
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompImmediatePrntCompDtlsJSon fcipcd in ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls)
                {
                    // The immediate-parent sheet uses its own narrower layout: name 0, address 1
                    // to 3, the country pair in 4, PIN 5, zip code 6, country of residence 7, PAN
                    // 8 and taxpayer registration number 9.
                    if ((i >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1))
                        sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 0].Text = fcipcd.Name;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 1].Text = fcipcd.AddressDetailWithZipCode.AddrDetail;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 2].Text = fcipcd.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(fcipcd.AddressDetailWithZipCode.StateCode);
                    // The country cell is written only when a country code is present, so a null
                    // code leaves that cell unchanged instead of producing a bare "-" suffix.
                    if (!Information.IsNothing(fcipcd.AddressDetailWithZipCode.CountryCode))
                    {
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(fcipcd.AddressDetailWithZipCode.CountryCode) + "-" + fcipcd.AddressDetailWithZipCode.CountryCode.ToString();
                    }
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(fcipcd.AddressDetailWithZipCode.PinCode);
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 6].Text = fcipcd.AddressDetailWithZipCode.ZipCode;
                    // The country of residence gets the same "name-code" text and the same null
                    // guard as the address country.
                    if (!Information.IsNothing(fcipcd.CountryOfResidence))
                    {
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(fcipcd.CountryOfResidence) + "-" + fcipcd.CountryOfResidence.ToString();
                    }
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 8].Text = fcipcd.PAN;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 9].Text = fcipcd.TaxpayerRegNumber;
                    i++;
                }
            }
            // The ultimate-parent rows repeat the immediate-parent layout and guards on a separate
            // sheet.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompUltimatePrntCompDtlsJSon fcupcd in ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls)
                {
                    if ((i >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1))
                        sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 0].Text = fcupcd.Name;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 1].Text = fcupcd.AddressDetailWithZipCode.AddrDetail;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 2].Text = fcupcd.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(fcupcd.AddressDetailWithZipCode.StateCode);
                    if (!Information.IsNothing(fcupcd.AddressDetailWithZipCode.CountryCode))
                    {
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(fcupcd.AddressDetailWithZipCode.CountryCode) + "-" + fcupcd.AddressDetailWithZipCode.CountryCode.ToString();
                    }
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(fcupcd.AddressDetailWithZipCode.PinCode);
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 6].Text = fcupcd.AddressDetailWithZipCode.ZipCode;
                    if (!Information.IsNothing(fcupcd.CountryOfResidence))
                    {
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(fcupcd.CountryOfResidence) + "-" + fcupcd.CountryOfResidence.ToString();
                    }
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 8].Text = fcupcd.PAN;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 9].Text = fcupcd.TaxpayerRegNumber;
                    i++;
                }
            }
            // These eight flags go to fixed rows 0 to 7 of column 1 with no row growth, so this
            // sheet must already have at least eight rows. Each cell shows "Yes" only for an exact
            // "Y" and "No" otherwise.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.NatureOfComp))
            {
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.PubSectCompUs2_36AFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.RBICompFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.CompLes40PercSharGovRBIFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.BankCompUs5Flg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.SchedBankOfRBIActFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.CompWithIRDARegisterFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.NonBankFIICompFlg, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "No";
                }
                if (Operators.CompareString(ITR6.PartA_GEN2For6.NatureOfComp.CompanyUnlistedFlag, "Y", false) == 0)
                {
                    sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "Yes";
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "No";
                }
            }
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.NatOfBus))
            {
                i = 0;
                // The loop reads the NatureOfBusiness list held inside NatOfBus, and the null
                // check above guards NatOfBus itself.
                foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson nb in ITR6.PartA_GEN2For6.NatOfBus.NatureOfBusiness)
                {
                    if ((i >= sprBusinessActivity_Sheet1.RowCount - 1))
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    // Each business-activity row holds the code in column 0, the trade name in
                    // column 1 and the description in column 2.
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = nb.Code;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = nb.TradeName1;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = nb.Description;
                    i++;
                }
            }
        }
    }
}
