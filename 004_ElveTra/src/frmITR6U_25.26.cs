/*
 * Copies the general-information part of a parsed return (ITR6.PartA_GEN2For6) into this form's
 * combo boxes, text and masked fields, check boxes and spreadsheet grids. Flags read as "Y" become
 * "Yes" and anything else "No". Dates that parse are rewritten as day/month/year. Each list fills
 * one grid row per item, adding rows as needed. The form's field i is the shared row cursor for
 * every grid loop and is reset to 0 before each one, and TPITRMod1's DecodeState and
 * GetCountryName turn address codes into display text.
 */
using BriteRex.API21;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the form from ITR6.PartA_GEN2For6 in a fixed order: the yes/no combos, the
        /// turnover combo and its two dependent combos, the audit block, the 92E block, and then
        /// each grid. ITR6 is passed by ref but only read here. Every step dereferences
        /// PartA_GEN2For6 without a null check, so it must be present. Most nested objects and
        /// lists are tested with Information.IsNothing and skipped when absent, which leaves their
        /// controls as they were.
        /// </summary>
        private void ImportPartA_GEN2(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // CompareString with false does an ordinal, case-sensitive compare and treats null as
            // equal to an empty string. Only an exact "Y" gives "Yes"; "y", null, "" and "N" all
            // give "No". Every flag below follows this pattern.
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
            // Three-way mapping to list position: "Y" selects index 0 and "M" selects index 2,
            // while "N", null, empty or any other value selects index 1. The combo must hold at
            // least three items in that order, since setting a SelectedIndex past the last item
            // throws.
            if (Operators.CompareString(ITR6.PartA_GEN2For6.TotalSalesExcOneCr, "Y", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
                // The two aggregate-amount combos are set only in the "Y" branch. For every other
                // turnover value they keep whatever text they had before this call.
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
            if (Operators.CompareString(ITR6.PartA_GEN2For6.LiableSec44ABflg, "Y", false) == 0)
            {
                cboSec44ABabYesNo.Text = "Yes";
            }
            else
            {
                cboSec44ABabYesNo.Text = "No";
            }
            if (Operators.CompareString(ITR6.PartA_GEN2For6.AuditedByAccountantFlg, "Y", false) == 0)
            {
                cboAccountant.Text = "Yes";
            }
            else
            {
                cboAccountant.Text = "No";
            }
            // AuditInfo is optional. When it is null the whole block is skipped and all auditor
            // fields keep their previous contents.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditInfo))
            {
                // IsDate accepts any string that Conversions.ToDate can parse under the current
                // culture. ToString("dd/MM/yyyy") then writes the day, month and four-digit year,
                // with "/" replaced by the culture's date separator. A value that does not parse
                // leaves mskFurnishingDate unchanged rather than blanking it.
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
                }
                
                // The auditor identity fields are copied as they are, with no trimming or
                // validation.
                txtAuditorName.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorMemNo;
                txtAuditFirmRegNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmRegNo;
                txtAuditorNameProprietorshipFirm.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmAadhaar;
                // The audit report date follows the same parse-then-format rule as the furnishing
                // date. An unparsable value leaves mskDateofAuditReport1 as it was.
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate).ToString("dd/MM/yyyy");
                }
                
                // Conversions.ToString turns the acknowledgement number into text for the box,
                // whatever type the property holds.
                txtAuditReportAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR6.PartA_GEN2For6.AuditInfo.UDIN;
            }
            // Unlike chkAccountAuditFlag further down, chk92E is changed only when the flag is
            // present. A null flag leaves the check box in its prior state; any non-null value
            // checks it only for an exact "Y".
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.LiableSec92Eflg))
            {
                chk92E.Checked = Operators.CompareString(ITR6.PartA_GEN2For6.LiableSec92Eflg, "Y", false) == 0;
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails92E))
            {
                // The empty-string compare also catches null, because CompareString treats null as
                // "". Any other value is converted with Conversions.ToDate and written by
                // Strings.Format as day-month-year with hyphens, unlike the slash format used for
                // the other dates in this method.
                if (Operators.CompareString(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit, "", false) != 0)
                {
                    msk92E.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit), "dd-MM-yyyy");
                }
                
                txt92EAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditDetails92E.AckNum92E);
            }
            
            
            // Set unconditionally: null or any value other than "Y" clears the check box.
            chkAccountAuditFlag.Checked = Operators.CompareString(ITR6.PartA_GEN2For6.AccountAuditFlag, "Y", false) == 0;
            // i is a field of the form, not a local, and serves as the row cursor for every grid
            // loop in this method. Each loop resets it to 0 first, so the loops must stay
            // sequential and must not be nested.
            i = 0;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails))
            {
                // Each audit-detail item becomes one row of sprAuditSec_Sheet1, starting at row 0
                // and overwriting what was there. Rows beyond the imported count are not cleared.
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditDetailsJSon auditDetail in ITR6.PartA_GEN2For6.AuditDetails)
                {
                    // Growth rule shared by every grid below: before row i is written, a row is
                    // added when i has reached RowCount - 1, which keeps one spare row after the
                    // last filled one. Trace with RowCount 1 and two items: i=0 gives 0 >= 0, so
                    // RowCount becomes 2 and row 0 is filled. Then i=1 gives 1 >= 1, so RowCount
                    // becomes 3, row 1 is filled and row 2 stays blank. With RowCount 5 and two
                    // items, no row is added.
                    if (i >= checked(sprAuditSec_Sheet1.RowCount - 1))
                    {
                        sprAuditSec_Sheet1.RowCount++;
                    }
                    sprAuditSec_Sheet1.Cells[i, 0].Text = auditDetail.AuditedSection;
                    sprAuditSec_Sheet1.Cells[i, 1].Text = auditDetail.AnyOtherSection;
                    // Column 2 always receives "Yes" or "No", so a missing flag still overwrites
                    // the cell with "No".
                    if (Operators.CompareString(auditDetail.AuditFlag, "Y", false) == 0)
                    {
                        sprAuditSec_Sheet1.Cells[i, 2].Text = "Yes";
                    }
                    else
                    {
                        sprAuditSec_Sheet1.Cells[i, 2].Text = "No";
                    }
                    
                    // Column 3 is written only for a parsable date. Otherwise the cell keeps its
                    // earlier content.
                    if (Information.IsDate(auditDetail.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[i, 3].Text = Conversions.ToDate(auditDetail.DateOfAudit).ToString("dd/MM/yyyy");
                    }
                    
                    // The acknowledgement number is assigned to Value rather than Text, so the
                    // cell stores the object itself and not a string. Column 0 of the report grid
                    // below is filled the same way.
                    sprAuditSec_Sheet1.Cells[i, 4].Value = auditDetail.AckNumOth;
                    // Interlocked.Increment adds one to i atomically. It is the only place the
                    // cursor advances, so each item takes exactly one row.
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            // Audit reports follow the same row-fill and growth rule on sprAuditReport_Sheet1: act
            // in column 0, section in 1, the Yes/No flag in 2, a slash-formatted date in 3 and the
            // free-text act name in 4.
            i = 0;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditReportDetails))
            {
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.AuditReportDetailsJSon reportDetail in ITR6.PartA_GEN2For6.AuditReportDetails)
                {
                    if (i >= checked(sprAuditReport_Sheet1.RowCount - 1))
                    {
                        sprAuditReport_Sheet1.RowCount++;
                    }
                    sprAuditReport_Sheet1.Cells[i, 0].Value = reportDetail.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[i, 1].Text = reportDetail.AuditReportSection;
                    if (Operators.CompareString(reportDetail.OtherITActFlag, "Y", false) == 0)
                    {
                        sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
                    }
                    else
                    {
                        sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
                    }
                    
                    if (Information.IsDate(reportDetail.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[i, 3].Text = Conversions.ToDate(reportDetail.AuditReportDate).ToString("dd/MM/yyyy");
                    }
                    
                    sprAuditReport_Sheet1.Cells[i, 4].Text = reportDetail.AuditReportActOthers;
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            // HoldingStatus holds the nature-of-company combo value and both the holding and
            // subsidiary lists. When it is null, the combo and both grids are left untouched.
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus))
            {
                if (Operators.CompareString(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg, "", false) != 0)
                {
                    // NatOfCompFlg holds a 1-based number as text, and subtracting 1 gives the
                    // combo's 0-based index. So "1" selects the first item, "3" selects the third,
                    // and "0" gives -1, which clears the selection. A value that is not a whole
                    // number makes ToInteger throw.
                    cboHoldingStatus.SelectedIndex = Conversions.ToInteger(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg) - 1;
                }
                
                // Holding companies fill sprHoldingStatus_Sheet1 from row 0. Columns hold PAN,
                // name, address, city, decoded state, pin, share percent, the country label, the
                // raw country code and the zip code.
                i = 0;
                if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail))
                {
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon holdingComp in ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail)
                    {
                        if (i >= checked(sprHoldingStatus_Sheet1.RowCount - 1))
                        {
                            sprHoldingStatus_Sheet1.RowCount++;
                        }
                        // CompDetails and AddressDetailWithZipCode are dereferenced without a null
                        // check, so each holding item must carry both.
                        sprHoldingStatus_Sheet1.Cells[i, 0].Text = holdingComp.CompDetails.CompPAN;
                        sprHoldingStatus_Sheet1.Cells[i, 1].Text = holdingComp.CompDetails.CompName;
                        sprHoldingStatus_Sheet1.Cells[i, 2].Text = holdingComp.CompDetails.AddressDetailWithZipCode.AddrDetail;
                        sprHoldingStatus_Sheet1.Cells[i, 3].Text = holdingComp.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        // The state code goes through TPITRMod1.DecodeState and only its result is
                        // shown; the raw state code is not stored in this grid.
                        sprHoldingStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(holdingComp.CompDetails.AddressDetailWithZipCode.StateCode);
                        sprHoldingStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(holdingComp.CompDetails.AddressDetailWithZipCode.PinCode);
                        // Column 7 joins the name returned by TPITRMod1.GetCountryName, a hyphen
                        // and the code: a code K whose name is N shows as "N-K". Column 8 keeps
                        // just K. Calling ToString here needs a non-null CountryCode, unlike the
                        // guarded foreign-parent grids further down.
                        sprHoldingStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(holdingComp.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + holdingComp.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
                        sprHoldingStatus_Sheet1.Cells[i, 8].Text = holdingComp.CompDetails.AddressDetailWithZipCode.CountryCode;
                        sprHoldingStatus_Sheet1.Cells[i, 9].Text = holdingComp.CompDetails.AddressDetailWithZipCode.ZipCode;
                        // Share percent is written after the address columns but lands in column
                        // 6, between pin (5) and the country label (7). Only the column index
                        // matters, not the order of the writes.
                        sprHoldingStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(holdingComp.CompDetails.CompSharePercent);
                        System.Threading.Interlocked.Increment(ref i);
                    }
                }
                
                if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail))
                {
                    // Subsidiaries use the holding-company layout on sprSubsidaryStatus_Sheet1.
                    // Here i is reset inside the null check rather than before it, which has the
                    // same effect because nothing uses i in between.
                    i = 0;
                    foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon subsidiaryComp in ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail)
                    {
                        if (i >= checked(sprSubsidaryStatus_Sheet1.RowCount - 1))
                        {
                            sprSubsidaryStatus_Sheet1.RowCount++;
                        }
                        sprSubsidaryStatus_Sheet1.Cells[i, 1].Text = subsidiaryComp.CompDetails.CompName;
                        sprSubsidaryStatus_Sheet1.Cells[i, 0].Text = subsidiaryComp.CompDetails.CompPAN;
                        sprSubsidaryStatus_Sheet1.Cells[i, 2].Text = subsidiaryComp.CompDetails.AddressDetailWithZipCode.AddrDetail;
                        sprSubsidaryStatus_Sheet1.Cells[i, 3].Text = subsidiaryComp.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprSubsidaryStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(subsidiaryComp.CompDetails.AddressDetailWithZipCode.StateCode);
                        sprSubsidaryStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(subsidiaryComp.CompDetails.AddressDetailWithZipCode.PinCode);
                        sprSubsidaryStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(subsidiaryComp.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + subsidiaryComp.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
                        sprSubsidaryStatus_Sheet1.Cells[i, 8].Text = subsidiaryComp.CompDetails.AddressDetailWithZipCode.CountryCode;
                        sprSubsidaryStatus_Sheet1.Cells[i, 9].Text = subsidiaryComp.CompDetails.AddressDetailWithZipCode.ZipCode;
                        sprSubsidaryStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(subsidiaryComp.CompDetails.CompSharePercent);
                        System.Threading.Interlocked.Increment(ref i);
                    }
                }
            }
            
            // Business reorganisations fill sprBusiness_Sheet1 from row 0 under the same growth
            // rule.
            i = 0;
            // orgType is declared once, outside the loop, starts as null and is not reset for each
            // item.
            string orgType = default;
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.BusOrganisation))
            {
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.BusOrganisationJSon busOrg in ITR6.PartA_GEN2For6.BusOrganisation)
                {
                    if (i >= checked(sprBusiness_Sheet1.RowCount - 1))
                    {
                        sprBusiness_Sheet1.RowCount++;
                    }
                    // Four upper-case codes map to display labels. Any other code, including null,
                    // leaves orgType unchanged, so that row's column 0 repeats the previous row's
                    // label, or gets null if it is the first item.
                    if (Operators.CompareString(busOrg.BusOrgType, "AMALGAMATING", false) == 0)
                    {
                        orgType = "Amalgamating";
                    }
                    else if (Operators.CompareString(busOrg.BusOrgType, "AMALGAMATED", false) == 0)
                    {
                        orgType = "Amalgamated";
                    }
                    else if (Operators.CompareString(busOrg.BusOrgType, "DEMERGED", false) == 0)
                    {
                        orgType = "Demerged";
                    }
                    else if (Operators.CompareString(busOrg.BusOrgType, "RESULTING", false) == 0)
                    {
                        orgType = "Resulting";
                    }
                    
                    sprBusiness_Sheet1.Cells[i, 0].Text = orgType;
                    // In this grid the name goes to column 2 and the PAN to column 1, the reverse
                    // of the holding grids. Pin sits in column 6, the country label in 7, the code
                    // in 8 and the zip in 9.
                    sprBusiness_Sheet1.Cells[i, 2].Text = busOrg.CompName;
                    sprBusiness_Sheet1.Cells[i, 1].Text = busOrg.BusOrgPAN;
                    sprBusiness_Sheet1.Cells[i, 3].Text = busOrg.AddressDetailWithZipCode.AddrDetail;
                    sprBusiness_Sheet1.Cells[i, 4].Text = busOrg.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprBusiness_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(busOrg.AddressDetailWithZipCode.StateCode);
                    sprBusiness_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(busOrg.AddressDetailWithZipCode.CountryCode) + "-" + busOrg.AddressDetailWithZipCode.CountryCode.ToString();
                    sprBusiness_Sheet1.Cells[i, 8].Text = busOrg.AddressDetailWithZipCode.CountryCode;
                    sprBusiness_Sheet1.Cells[i, 6].Text = Conversions.ToString(busOrg.AddressDetailWithZipCode.PinCode);
                    sprBusiness_Sheet1.Cells[i, 9].Text = busOrg.AddressDetailWithZipCode.ZipCode;
                    // The organisation date goes to column 10 only when it parses; otherwise the
                    // cell keeps its earlier text.
                    if (Information.IsDate(busOrg.DateOfBusinessOrg))
                    {
                        sprBusiness_Sheet1.Cells[i, 10].Text = Conversions.ToDate(busOrg.DateOfBusinessOrg).ToString("dd/MM/yyyy");
                    }
                    
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.KeyPersons))
            {
                // Key persons fill sprKeyPersons_Sheet1: name 0, designation label 1, PAN 2,
                // address, city and decoded state 3 to 5, pin 6, DirectorIdNo 7, country label 8,
                // country code 9, zip 10 and Aadhaar 11.
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.KeyPersonsJSon keyPerson in ITR6.PartA_GEN2For6.KeyPersons)
                {
                    if (i >= checked(sprKeyPersons_Sheet1.RowCount - 1))
                    {
                        sprKeyPersons_Sheet1.RowCount++;
                    }
                    sprKeyPersons_Sheet1.Cells[i, 0].Text = keyPerson.PersonName;
                    // Seven designation codes are translated to labels. An unmatched code writes
                    // nothing, so column 1 keeps its earlier text for that row instead of showing
                    // the raw code.
                    if (Operators.CompareString(keyPerson.Designation, "MD", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Managing Director";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "DIR", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Director";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "SEC", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Secretary";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "CEO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Executive Officer";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "CFO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Financial officer";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "MGR", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Manager";
                    }
                    else if (Operators.CompareString(keyPerson.Designation, "OPO", false) == 0)
                    {
                        sprKeyPersons_Sheet1.Cells[i, 1].Text = "Any other Principal Officer";
                    }
                    
                    sprKeyPersons_Sheet1.Cells[i, 3].Text = keyPerson.AddressDetailWithZipCode.AddrDetail;
                    sprKeyPersons_Sheet1.Cells[i, 4].Text = keyPerson.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprKeyPersons_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(keyPerson.AddressDetailWithZipCode.StateCode);
                    sprKeyPersons_Sheet1.Cells[i, 8].Text = TPITRMod1.GetCountryName(keyPerson.AddressDetailWithZipCode.CountryCode) + "-" + keyPerson.AddressDetailWithZipCode.CountryCode.ToString();
                    sprKeyPersons_Sheet1.Cells[i, 9].Text = keyPerson.AddressDetailWithZipCode.CountryCode;
                    sprKeyPersons_Sheet1.Cells[i, 6].Text = Conversions.ToString(keyPerson.AddressDetailWithZipCode.PinCode);
                    sprKeyPersons_Sheet1.Cells[i, 10].Text = keyPerson.AddressDetailWithZipCode.ZipCode;
                    sprKeyPersons_Sheet1.Cells[i, 2].Text = keyPerson.KeyPerPAN;
                    sprKeyPersons_Sheet1.Cells[i, 11].Text = keyPerson.KeyPersnAadhaar;
                    sprKeyPersons_Sheet1.Cells[i, 7].Text = keyPerson.DirectorIdNo;
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.ShareHolderInfo))
            {
                // Shareholders and owners share one layout: name 0, PAN 1, address 2, city 3,
                // decoded state 4, pin 5, percentage 6, country label 7, country code 8, zip 9 and
                // Aadhaar 10.
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.ShareHolderInfoJSon shareHolder in ITR6.PartA_GEN2For6.ShareHolderInfo)
                {
                    if (i >= checked(sprShareHolder_Sheet1.RowCount - 1))
                    {
                        sprShareHolder_Sheet1.RowCount++;
                    }
                    sprShareHolder_Sheet1.Cells[i, 0].Text = shareHolder.ShareHolderInfoName;
                    sprShareHolder_Sheet1.Cells[i, 1].Text = shareHolder.ShareHolderPAN;
                    sprShareHolder_Sheet1.Cells[i, 10].Text = shareHolder.ShareHolderAadhaar;
                    sprShareHolder_Sheet1.Cells[i, 2].Text = shareHolder.AddressDetailWithZipCode.AddrDetail;
                    sprShareHolder_Sheet1.Cells[i, 3].Text = shareHolder.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprShareHolder_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(shareHolder.AddressDetailWithZipCode.StateCode);
                    sprShareHolder_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(shareHolder.AddressDetailWithZipCode.CountryCode) + "-" + shareHolder.AddressDetailWithZipCode.CountryCode.ToString();
                    sprShareHolder_Sheet1.Cells[i, 8].Text = shareHolder.AddressDetailWithZipCode.CountryCode;
                    sprShareHolder_Sheet1.Cells[i, 5].Text = Conversions.ToString(shareHolder.AddressDetailWithZipCode.PinCode);
                    sprShareHolder_Sheet1.Cells[i, 9].Text = shareHolder.AddressDetailWithZipCode.ZipCode;
                    // Conversion.Val reads the leading number from the text, using a period as the
                    // decimal point, and ignores the rest. So "12.5" and "12.5%" both become 12.5,
                    // and text with no leading number becomes 0.
                    sprShareHolder_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(shareHolder.PercentageOfShare));
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.OwnershipInfo))
            {
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.OwnershipInfoJSon owner in ITR6.PartA_GEN2For6.OwnershipInfo)
                {
                    if (i >= checked(sprOwnership_Sheet1.RowCount - 1))
                    {
                        sprOwnership_Sheet1.RowCount++;
                    }
                    sprOwnership_Sheet1.Cells[i, 0].Text = owner.OwnerName;
                    sprOwnership_Sheet1.Cells[i, 1].Text = owner.OwnerPAN;
                    sprOwnership_Sheet1.Cells[i, 10].Text = owner.OwnerAadhaar;
                    sprOwnership_Sheet1.Cells[i, 2].Text = owner.AddressDetailWithZipCode.AddrDetail;
                    sprOwnership_Sheet1.Cells[i, 3].Text = owner.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprOwnership_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(owner.AddressDetailWithZipCode.StateCode);
                    sprOwnership_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(owner.AddressDetailWithZipCode.CountryCode) + "-" + owner.AddressDetailWithZipCode.CountryCode.ToString();
                    sprOwnership_Sheet1.Cells[i, 8].Text = owner.AddressDetailWithZipCode.CountryCode;
                    sprOwnership_Sheet1.Cells[i, 5].Text = Conversions.ToString(owner.AddressDetailWithZipCode.PinCode);
                    sprOwnership_Sheet1.Cells[i, 9].Text = owner.AddressDetailWithZipCode.ZipCode;
                    // Ownership percentage is parsed the same way: only the leading number of
                    // PercentageOfShare survives, and non-numeric text becomes 0.
                    sprOwnership_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(owner.PercentageOfShare));
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls))
            {
                // Immediate foreign parents use their own layout: name 0, address 1, city 2,
                // decoded state 3, country label 4, pin 5, zip 6, residence-country label 7, PAN 8
                // and TaxpayerRegNumber 9. No column holds the raw country code.
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompImmediatePrntCompDtlsJSon immediateParent in ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls)
                {
                    if (i >= checked(sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1))
                    {
                        sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount++;
                    }
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 0].Text = immediateParent.Name;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 1].Text = immediateParent.AddressDetailWithZipCode.AddrDetail;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 2].Text = immediateParent.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(immediateParent.AddressDetailWithZipCode.StateCode);
                    // Both country columns in this grid are guarded against null. A missing
                    // country code or residence country leaves its cell unchanged instead of
                    // reaching ToString.
                    if (!Information.IsNothing(immediateParent.AddressDetailWithZipCode.CountryCode))
                    {
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(immediateParent.AddressDetailWithZipCode.CountryCode) + "-" + immediateParent.AddressDetailWithZipCode.CountryCode.ToString();
                    }
                    
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(immediateParent.AddressDetailWithZipCode.PinCode);
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 6].Text = immediateParent.AddressDetailWithZipCode.ZipCode;
                    if (!Information.IsNothing(immediateParent.CountryOfResidence))
                    {
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(immediateParent.CountryOfResidence) + "-" + immediateParent.CountryOfResidence.ToString();
                    }
                    
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 8].Text = immediateParent.PAN;
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 9].Text = immediateParent.TaxpayerRegNumber;
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls))
            {
                // Ultimate foreign parents repeat the immediate-parent layout and its null guards
                // on their own grid.
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.FrnCompUltimatePrntCompDtlsJSon ultimateParent in ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls)
                {
                    if (i >= checked(sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1))
                    {
                        sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount++;
                    }
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 0].Text = ultimateParent.Name;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 1].Text = ultimateParent.AddressDetailWithZipCode.AddrDetail;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 2].Text = ultimateParent.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(ultimateParent.AddressDetailWithZipCode.StateCode);
                    if (!Information.IsNothing(ultimateParent.AddressDetailWithZipCode.CountryCode))
                    {
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(ultimateParent.AddressDetailWithZipCode.CountryCode) + "-" + ultimateParent.AddressDetailWithZipCode.CountryCode.ToString();
                    }
                    
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(ultimateParent.AddressDetailWithZipCode.PinCode);
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 6].Text = ultimateParent.AddressDetailWithZipCode.ZipCode;
                    if (!Information.IsNothing(ultimateParent.CountryOfResidence))
                    {
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(ultimateParent.CountryOfResidence) + "-" + ultimateParent.CountryOfResidence.ToString();
                    }
                    
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 8].Text = ultimateParent.PAN;
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 9].Text = ultimateParent.TaxpayerRegNumber;
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
            
            // The eight nature-of-company flags go to fixed cells in column 1 of rows 0 to 7.
            // Unlike the list grids, no rows are added here, so the sheet must already have at
            // least eight rows. A present object overwrites all eight cells with "Yes" or "No"; a
            // null object leaves them as they were.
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
                // Business activities fill sprBusinessActivity_Sheet1 with code, trade name and
                // description in columns 0 to 2, under the same growth rule and starting again
                // from row 0.
                i = 0;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson business in ITR6.PartA_GEN2For6.NatOfBus.NatureOfBusiness)
                {
                    if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                    {
                        sprBusinessActivity_Sheet1.RowCount++;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = business.Code;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = business.TradeName1;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = business.Description;
                    System.Threading.Interlocked.Increment(ref i);
                }
            }
        }
    }
}
