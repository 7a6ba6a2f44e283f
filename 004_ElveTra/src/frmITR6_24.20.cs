/*
 * Copies the Part A general-information block of a deserialized ITR6 return (ITR6.PartA_GEN2For6)
 * onto the frmITR6_24 form. Yes/No flags become combo-box text, indexes or checkbox states, and
 * audit dates are parsed and reformatted for masked fields. Each repeating list fills one FarPoint
 * Spread sheet, one row per item. Sections run top to bottom in a fixed order, and most nested
 * objects and lists are skipped when null, which leaves their controls as they were. Every list
 * loop reuses the form-level counter i, resets it to 0 first, and grows its sheet's RowCount as
 * needed. State and country codes are turned into display text through TPITRMod1, while
 * organisation types and designations are mapped inline.
 */
using Newtonsoft.Json;
using System;
using ElveTra;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;
using FarPoint.Win.Spread.CellType;
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        #region"private void ImportPartA_GEN2"
        
        /// <summary>
        /// Fills the Part A controls from ITR6.PartA_GEN2For6, which is read without a null check,
        /// so the caller must pass a return whose PartA_GEN2For6 is set. The counter i is not
        /// declared here; it is a member of the form, and each list section below sets it back to 0
        /// before using it as the sheet row index. An exception thrown inside any loop escapes this
        /// method, and the sections after it are not filled. The try blocks do not catch anything.
        /// </summary>
        private void ImportPartA_GEN2(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Part A

            if (ITR6.PartA_GEN2For6.LiableSec44AAflg == "Y")
            {
                cboSec44AAYesNo.Text = "Yes"; // Set Yes/No for Section 44AA
            }
            else
            {
                cboSec44AAYesNo.Text = "No"; // Set Yes/No for Section 44AA
            }

            // Same rule as the 44AA flag: exactly "Y" gives "Yes", and every other value, null
            // included, gives "No".
            if (ITR6.PartA_GEN2For6.IncDclrdUs == "Y")
            {
                cboIncDclrdUs.Text = "Yes";
            }
            else
            {
                cboIncDclrdUs.Text = "No";
            }

            // Unlike the Yes/No flags above, this one is chosen by index, so the combo box items
            // must stay in the order Yes, No, M. A value outside "Y", "N" and "M", null included,
            // falls through to index 1. For example, "M" selects index 2, and "X" selects index 1
            // (No).
            if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "Y")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0; // Set to Yes
            }
            else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "N")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1; // Set to No
            }
            else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "M")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 2; // Set to M
            }
            else
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1; // Default to No
            }

            // Exact "Y" shows "Yes". Anything else, null included, shows "No".
            if (ITR6.PartA_GEN2For6.AgrOFAllAmtsRcvd == "Y")
            {
                cboAgrOFAllAmtsRcvd.Text = "Yes"; // Set Yes/No for AgrOFAllAmtsRcvd
            }
            else
            {
                cboAgrOFAllAmtsRcvd.Text = "No"; // Set Yes/No for AgrOFAllAmtsRcvd
            }

            if (ITR6.PartA_GEN2For6.AgrOFAllPayMade == "Y")
            {
                cboAgrOFAllPayMade.Text = "Yes"; // Set Yes/No for AgrOFAllPayMade
            }
            else
            {
                cboAgrOFAllPayMade.Text = "No"; // Set Yes/No for AgrOFAllPayMade
            }

            // Same mapping as the other Yes/No combo boxes: only "Y" shows "Yes".
            if (ITR6.PartA_GEN2For6.LiableSec44ABflg == "Y")
            {
                cboSec44ABabYesNo.Text = "Yes"; // Set Yes/No for Section 44AB
            }
            else
            {
                cboSec44ABabYesNo.Text = "No"; // Set Yes/No for Section 44AB
            }

            if (ITR6.PartA_GEN2For6.AuditedByAccountantFlg == "Y")
            {
                cboAccountant.Text = "Yes"; // Set Yes/No for AuditedByAccountantFlg
            }
            else
            {
                cboAccountant.Text = "No"; // Set Yes/No for AuditedByAccountantFlg
            }

            // When AuditInfo is null, none of the auditor fields below are touched, so they keep
            // whatever the form held before the import.
            if (ITR6.PartA_GEN2For6.AuditInfo != null)
            {
                // Information.IsDate guards Convert.ToDateTime, so a value that cannot be parsed
                // leaves the masked box unchanged instead of throwing. A value that parses is
                // rewritten as two-digit day, two-digit month and four-digit year, separated by
                // slashes.
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Convert.ToDateTime(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
                }

                // The auditor name, membership number, firm registration number, firm name, PAN
                // and Aadhaar are copied as they are, with no checks or conversion.
                txtAuditorName.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AuditorMemNo;
                txtAuditFirmRegNo.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmRegNo;
                txtAuditorNameProprietorshipFirm.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmAadhaar;

                // The audit report date follows the same IsDate guard and dd/MM/yyyy format as the
                // furnishing date above.
                if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Convert.ToDateTime(ITR6.PartA_GEN2For6.AuditInfo.AuditDate).ToString("dd/MM/yyyy");
                }

                // Convert.ToString turns the 44AB acknowledgement number into text whatever its
                // declared type is. The UDIN on the next line is assigned directly.
                txtAuditReportAckNo.Text = Convert.ToString(ITR6.PartA_GEN2For6.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR6.PartA_GEN2For6.AuditInfo.UDIN;
            }

            // The checkbox is changed only when the flag is present. A null flag keeps its current
            // state, and any non-null value other than "Y" clears it.
            if (ITR6.PartA_GEN2For6.LiableSec92Eflg is not null)
            {
                chk92E.Checked = ITR6.PartA_GEN2For6.LiableSec92Eflg == "Y";
            }

            if (ITR6.PartA_GEN2For6.AuditDetails92E is not null)
            {
                // This date is checked only for being non-empty, not with IsDate. A non-empty
                // value that does not parse makes Convert.ToDateTime throw. It is formatted with
                // dashes (dd-MM-yyyy), unlike the slash format used elsewhere in this method.
                if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = Strings.Format(Convert.ToDateTime(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit), "dd-MM-yyyy");
                }

                // The 92E acknowledgement number is converted to text with Convert.ToString.
                txt92EAckNo.Text = Convert.ToString(ITR6.PartA_GEN2For6.AuditDetails92E.AckNum92E);
            }

            // There is no null guard here, so the checkbox is always set: checked only for "Y",
            // cleared for anything else, null included.
            chkAccountAuditFlag.Checked = ITR6.PartA_GEN2For6.AccountAuditFlag == "Y";

            // This reset happens before the null check, so i is 0 whether or not AuditDetails is
            // present.
            i = 0;

            if (ITR6.PartA_GEN2For6.AuditDetails is not null)
            {
                try
                {
                    // Each audit detail fills row i of sprAuditSec_Sheet1. Rows are only added,
                    // never removed, so rows past the last imported item keep their previous
                    // contents.
                    foreach (var AuditDetail in ITR6.PartA_GEN2For6.AuditDetails)
                    {
                        // The sheet is grown while i reaches the last existing row, so a spare
                        // empty row is always left after the filled ones. For example, with
                        // RowCount 1 and two items: i=0 grows RowCount to 2, i=1 grows it to 3,
                        // and rows 0 and 1 are filled. A sheet that already has five rows is not
                        // grown for two items.
                        if (i >= sprAuditSec_Sheet1.RowCount - 1)
                        {
                            sprAuditSec_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        // Column 0 takes the audited section and column 1 takes the other-section
                        // text.
                        sprAuditSec_Sheet1.Cells[i, 0].Text = AuditDetail.AuditedSection; // Audited Section
                        sprAuditSec_Sheet1.Cells[i, 1].Text = AuditDetail.AnyOtherSection; // Any Other Section
                        sprAuditSec_Sheet1.Cells[i, 2].Value = (AuditDetail.AuditFlag == "Y" ? "Yes" : "No"); // Audit Flag

                        // The date column is written only when IsDate accepts the value. Otherwise
                        // column 3 keeps its earlier text.
                        if (Information.IsDate(AuditDetail.DateOfAudit))
                        {
                            sprAuditSec_Sheet1.Cells[i, 3].Text = Convert.ToDateTime(AuditDetail.DateOfAudit).ToString("dd/MM/yyyy"); // Date of Audit
                        }

                        sprAuditSec_Sheet1.Cells[i, 2].Value = AuditDetail.AckNumOth; // Acknowledgment Number

                        i++;
                    }
                }
                finally
                {
                    
                }
            }

            // This list uses the same counter and row-growing rule as the audit-section sheet, and
            // fills sprAuditReport_Sheet1.
            i = 0;
            if (ITR6.PartA_GEN2For6.AuditReportDetails != null)
            {
                try
                {
                    foreach (var AuditReportDetail in ITR6.PartA_GEN2For6.AuditReportDetails)
                    {
                        if (i >= sprAuditReport_Sheet1.RowCount - 1)
                        {
                            sprAuditReport_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        // The columns are not written left to right: act in column 0, section in
                        // 1, Yes/No flag in 2, date in 3, and the free-text act name in 4. Keep
                        // this mapping in step with the sheet's column layout.
                        sprAuditReport_Sheet1.Cells[i, 0].Value = AuditReportDetail.AuditReportAct; // Act
                        sprAuditReport_Sheet1.Cells[i, 4].Text = AuditReportDetail.AuditReportActOthers; // Act Others
                        sprAuditReport_Sheet1.Cells[i, 1].Text = AuditReportDetail.AuditReportSection; // Section
                        // Only "Y" gives "Yes". Any other value, null included, gives "No".
                        sprAuditReport_Sheet1.Cells[i, 2].Value = (AuditReportDetail.OtherITActFlag == "Y" ? "Yes" : "No"); // Other Income Tax Act Flag

                        // Column 3 is written only for a parsable date, in dd/MM/yyyy form.
                        if (Information.IsDate(AuditReportDetail.AuditReportDate))
                        {
                            sprAuditReport_Sheet1.Cells[i, 3].Text = Convert.ToDateTime(AuditReportDetail.AuditReportDate).ToString("dd/MM/yyyy"); // Audit Report Date
                        }

                        i++;
                    }
                }
                finally
                {
                   
                }
            }

            // Both holding and subsidiary details live under HoldingStatus, so a null
            // HoldingStatus skips the combo box and both sheets.
            if (ITR6.PartA_GEN2For6.HoldingStatus is not null)
            {
                // NatOfCompFlg is a one-based code turned into a zero-based combo index. For
                // example, "1" selects item 0 and "3" selects item 2. An empty value leaves the
                // selection alone. A non-numeric value makes Convert.ToInt32 throw, and a code
                // outside the item range makes SelectedIndex throw.
                if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg))
                {
                    cboHoldingStatus.SelectedIndex = Convert.ToInt32(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg) - 1;
                }

             
                i = 0;
                // Holding companies fill sprHoldingStatus_Sheet1 with the same grow-as-you-go row
                // logic as the earlier sheets.
                if (ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail is not null)
                {
                    try
                    {
                        foreach (var HoldingCompDetail in ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail)
                        {
                            if (i >= sprHoldingStatus_Sheet1.RowCount - 1)
                            {
                                sprHoldingStatus_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                            }

                            // CompDetails and its AddressDetailWithZipCode are dereferenced
                            // without checks, so every entry must carry both. PAN goes to column 0
                            // and the name to column 1.
                            sprHoldingStatus_Sheet1.Cells[i, 1].Text = HoldingCompDetail.CompDetails.CompName; // Name of the holding company
                            sprHoldingStatus_Sheet1.Cells[i, 0].Text = HoldingCompDetail.CompDetails.CompPAN; // PAN of the holding company
                            sprHoldingStatus_Sheet1.Cells[i, 2].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.AddrDetail; // Address Details
                            sprHoldingStatus_Sheet1.Cells[i, 3].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                            // The state code is passed through TPITRMod1.DecodeState before
                            // display. The PIN on the next line is converted to text with
                            // Convert.ToString.
                            sprHoldingStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(HoldingCompDetail.CompDetails.AddressDetailWithZipCode.StateCode); // State
                            sprHoldingStatus_Sheet1.Cells[i, 5].Text =Convert.ToString( HoldingCompDetail.CompDetails.AddressDetailWithZipCode.PinCode); // PIN Code
                            // Column 7 shows the country as "<name>-<code>", built from
                            // TPITRMod1.GetCountryName and the raw code. Column 8 keeps the bare
                            // code and column 9 the ZIP code, so both the readable form and the
                            // code stay on the sheet.
                            sprHoldingStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode; // Country
                            sprHoldingStatus_Sheet1.Cells[i, 8].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode;
                            sprHoldingStatus_Sheet1.Cells[i, 9].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.ZipCode;
                            // The share percent goes in column 6, between the PIN and country
                            // columns, converted with Convert.ToString.
                            sprHoldingStatus_Sheet1.Cells[i, 6].Text = Convert.ToString( HoldingCompDetail.CompDetails.CompSharePercent); // Share Percent

                            i++;
                        }
                    }
                    finally
                    {
                         
                    }
                }

                // The subsidiary list has its own null check, so a null list does not affect the
                // holding-company rows filled above.
                if (ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail is not null)
                {
                    i = 0;
                    try
                    {
                        foreach (var SubsidiaryCompDetail in ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail)
                        {
                            if (i >= sprSubsidaryStatus_Sheet1.RowCount - 1)
                            {
                                sprSubsidaryStatus_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                            }

                            // The column layout matches the holding-company sheet: PAN 0, name 1,
                            // address 2, city 3, state 4, PIN 5, share 6, country text 7, country
                            // code 8, ZIP 9.
                            sprSubsidaryStatus_Sheet1.Cells[i, 1].Text = SubsidiaryCompDetail.CompDetails.CompName; // Name of the subsidiary company
                            sprSubsidaryStatus_Sheet1.Cells[i, 0].Text = SubsidiaryCompDetail.CompDetails.CompPAN; // PAN of the subsidiary company
                            sprSubsidaryStatus_Sheet1.Cells[i, 2].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.AddrDetail; // Address Details
                            sprSubsidaryStatus_Sheet1.Cells[i, 3].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                            sprSubsidaryStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.StateCode); // State
                            sprSubsidaryStatus_Sheet1.Cells[i, 5].Text = Convert.ToString(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.PinCode); // PIN Code

                            sprSubsidaryStatus_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode; // Country
                            sprSubsidaryStatus_Sheet1.Cells[i, 8].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode;
                            sprSubsidaryStatus_Sheet1.Cells[i, 9].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.ZipCode;
                            sprSubsidaryStatus_Sheet1.Cells[i, 6].Text = Convert.ToString(SubsidiaryCompDetail.CompDetails.CompSharePercent); // Share Percent

                            i++;
                        }
                    }
                    finally
                    {
                         
                    }
                }
            }

            // Business organisation changes fill sprBusiness_Sheet1. The counter is reset here,
            // before the null check.
            i = 0;
            if (ITR6.PartA_GEN2For6.BusOrganisation is not null)
            {
                try
                {
                    foreach (var BusOrg in ITR6.PartA_GEN2For6.BusOrganisation)
                    {
                        if (i >= sprBusiness_Sheet1.RowCount - 1)
                        {
                            sprBusiness_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        // This starts empty, so a BusOrgType that matches none of the four
                        // upper-case codes writes an empty string and clears column 0 for that
                        // row. The comparisons are case-sensitive, so "Amalgamated" in the data
                        // would also give an empty cell.
                        string txtBusOrgType = "";

                        if (BusOrg.BusOrgType == "AMALGAMATING")
                        {
                            txtBusOrgType = "Amalgamating";
                        }
                        else if (BusOrg.BusOrgType == "AMALGAMATED")
                        {
                            txtBusOrgType = "Amalgamated";
                        }
                        else if (BusOrg.BusOrgType == "DEMERGED")
                        {
                            txtBusOrgType = "Demerged";
                        }
                        else if (BusOrg.BusOrgType == "RESULTING")
                        {
                            txtBusOrgType = "Resulting";
                        }

                        // In this sheet the PAN is in column 1 and the name in column 2. All
                        // columns after the address move one place right compared with the holding
                        // sheet: state 5, PIN 6, country text 7, code 8, ZIP 9, date 10.
                        sprBusiness_Sheet1.Cells[i, 0].Text = txtBusOrgType;
                        sprBusiness_Sheet1.Cells[i, 2].Text = BusOrg.CompName; // Name of the company
                        sprBusiness_Sheet1.Cells[i, 1].Text = BusOrg.BusOrgPAN; // PAN of the organization
                        // AddressDetailWithZipCode is not null-checked, so each organisation entry
                        // must include it.
                        sprBusiness_Sheet1.Cells[i, 3].Text = BusOrg.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprBusiness_Sheet1.Cells[i, 4].Text = BusOrg.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprBusiness_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(BusOrg.AddressDetailWithZipCode.StateCode); // State
                        // The country is shown as "<name>-<code>" as in the other address sheets,
                        // with the bare code alongside in column 8.
                        sprBusiness_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(BusOrg.AddressDetailWithZipCode.CountryCode) + "-" + BusOrg.AddressDetailWithZipCode.CountryCode; // Country
                        sprBusiness_Sheet1.Cells[i, 8].Text = BusOrg.AddressDetailWithZipCode.CountryCode;
                        sprBusiness_Sheet1.Cells[i, 6].Text = Convert.ToString( BusOrg.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprBusiness_Sheet1.Cells[i, 9].Text = BusOrg.AddressDetailWithZipCode.ZipCode;
                        // The organisation date is written to column 10 only when IsDate accepts
                        // it.
                        if (Information.IsDate(BusOrg.DateOfBusinessOrg))
                        {
                         sprBusiness_Sheet1.Cells[i, 10].Text = Convert.ToDateTime(BusOrg.DateOfBusinessOrg).ToString("dd/MM/yyyy"); // Date of Business Organization
                        }

                      

                        i++;
                    }
                }
                finally
                {
                     
                }
            }

            // Key persons fill sprKeyPersons_Sheet1, one row per person, using the same
            // row-growing rule.
            if (ITR6.PartA_GEN2For6.KeyPersons is not null)
            {
                i = 0;
                try
                {
                    foreach (var KeyPerson in ITR6.PartA_GEN2For6.KeyPersons)
                    {
                        if (i >= sprKeyPersons_Sheet1.RowCount - 1)
                        {
                            sprKeyPersons_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        sprKeyPersons_Sheet1.Cells[i, 0].Text = KeyPerson.PersonName; // Name of the key person

                        // Designation codes are mapped to full titles by exact, case-sensitive
                        // match. Unlike the business-type mapping above, there is no fallback, so
                        // an unknown code leaves column 1 with whatever it held before.
                        if (KeyPerson.Designation == "MD")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Managing Director";
                        }
                        else if (KeyPerson.Designation == "DIR")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Director";
                        }
                        else if (KeyPerson.Designation == "SEC")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Secretary";
                        }
                        else if (KeyPerson.Designation == "CEO")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Executive Officer";
                        }
                        else if (KeyPerson.Designation == "CFO")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Financial officer";
                        }
                        else if (KeyPerson.Designation == "MGR")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Manager";
                        }
                        else if (KeyPerson.Designation == "OPO")
                        {
                            sprKeyPersons_Sheet1.Cells[i, 1].Text = "Any other Principal Officer";
                        }

                        // The address columns are shifted here to make room for PAN in column 2:
                        // address 3, city 4, state 5, PIN 6, country text 8, code 9, ZIP 10.
                        // Column 7 holds the director ID and column 11 the Aadhaar.
                        sprKeyPersons_Sheet1.Cells[i, 3].Text = KeyPerson.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprKeyPersons_Sheet1.Cells[i, 4].Text = KeyPerson.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprKeyPersons_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(KeyPerson.AddressDetailWithZipCode.StateCode); // State
                        // The country text uses the same "<name>-<code>" form, built from
                        // TPITRMod1.GetCountryName.
                        sprKeyPersons_Sheet1.Cells[i, 8].Text = TPITRMod1.GetCountryName(KeyPerson.AddressDetailWithZipCode.CountryCode) + "-" + KeyPerson.AddressDetailWithZipCode.CountryCode; // Country
                        sprKeyPersons_Sheet1.Cells[i, 9].Text = KeyPerson.AddressDetailWithZipCode.CountryCode;
                        sprKeyPersons_Sheet1.Cells[i, 6].Text = Convert.ToString( KeyPerson.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprKeyPersons_Sheet1.Cells[i, 10].Text = KeyPerson.AddressDetailWithZipCode.ZipCode;
                        sprKeyPersons_Sheet1.Cells[i, 2].Text = KeyPerson.KeyPerPAN; // PAN of the key person
                        sprKeyPersons_Sheet1.Cells[i, 11].Text = KeyPerson.KeyPersnAadhaar; // Aadhaar of the key person
                        sprKeyPersons_Sheet1.Cells[i, 7].Text = KeyPerson.DirectorIdNo; // Director ID number

                        i++;
                    }
                }
                finally
                {
                   
                }
            }

            // Shareholders fill sprShareHolder_Sheet1. Each entry's AddressDetailWithZipCode is
            // dereferenced without a check.
            if (ITR6.PartA_GEN2For6.ShareHolderInfo is not null)
            {
                i = 0;
                try
                {
                    foreach (var ShareholderInfo in ITR6.PartA_GEN2For6.ShareHolderInfo)
                    {
                        if (i >= sprShareHolder_Sheet1.RowCount - 1)
                        {
                            sprShareHolder_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        // The Aadhaar goes to column 10, after the ZIP in column 9. The country
                        // text and code take columns 7 and 8.
                        sprShareHolder_Sheet1.Cells[i, 0].Text = ShareholderInfo.ShareHolderInfoName; // Shareholder's name
                        sprShareHolder_Sheet1.Cells[i, 1].Text = ShareholderInfo.ShareHolderPAN; // Shareholder's PAN
                        sprShareHolder_Sheet1.Cells[i, 10].Text = ShareholderInfo.ShareHolderAadhaar; // Shareholder's Aadhaar
                        sprShareHolder_Sheet1.Cells[i, 2].Text = ShareholderInfo.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprShareHolder_Sheet1.Cells[i, 3].Text = ShareholderInfo.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprShareHolder_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(ShareholderInfo.AddressDetailWithZipCode.StateCode); // State
                        sprShareHolder_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(ShareholderInfo.AddressDetailWithZipCode.CountryCode) + "-" + ShareholderInfo.AddressDetailWithZipCode.CountryCode; // Country
                        sprShareHolder_Sheet1.Cells[i, 8].Text = ShareholderInfo.AddressDetailWithZipCode.CountryCode;
                        sprShareHolder_Sheet1.Cells[i, 5].Text = Convert.ToString( ShareholderInfo.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprShareHolder_Sheet1.Cells[i, 9].Text = ShareholderInfo.AddressDetailWithZipCode.ZipCode;
                        // Conversion.Val reads the leading numeric part of the text and returns 0
                        // when there is none. For example, "12.5" gives 12.5, "40%" gives 40, and
                        // an empty or non-numeric value gives 0. The number is then turned back
                        // into text.
                        sprShareHolder_Sheet1.Cells[i, 6].Text = Convert.ToString( Conversion.Val(ShareholderInfo.PercentageOfShare)); // Percentage of shares

                        i++;
                    }
                }
                finally
                {
                     
                }
            }

            // Ownership rows use the same column layout as the shareholder sheet, in
            // sprOwnership_Sheet1.
            if (ITR6.PartA_GEN2For6.OwnershipInfo is not null)
            {
                i = 0;
                try
                {
                    foreach (var Owner in ITR6.PartA_GEN2For6.OwnershipInfo)
                    {
                        if (i >= sprOwnership_Sheet1.RowCount - 1)
                        {
                            sprOwnership_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        sprOwnership_Sheet1.Cells[i, 0].Text = Owner.OwnerName; // Owner's name
                        sprOwnership_Sheet1.Cells[i, 1].Text = Owner.OwnerPAN; // Owner's PAN
                        sprOwnership_Sheet1.Cells[i, 10].Text = Owner.OwnerAadhaar; // Owner's Aadhaar
                        sprOwnership_Sheet1.Cells[i, 2].Text = Owner.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprOwnership_Sheet1.Cells[i, 3].Text = Owner.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprOwnership_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(Owner.AddressDetailWithZipCode.StateCode); // State
                        sprOwnership_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(Owner.AddressDetailWithZipCode.CountryCode) + "-" + Owner.AddressDetailWithZipCode.CountryCode; // Country
                        sprOwnership_Sheet1.Cells[i, 8].Text = Owner.AddressDetailWithZipCode.CountryCode;
                        sprOwnership_Sheet1.Cells[i, 5].Text = Convert.ToString( Owner.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprOwnership_Sheet1.Cells[i, 9].Text = Owner.AddressDetailWithZipCode.ZipCode;
                        // The percentage is normalised through Conversion.Val as for shareholders,
                        // so a non-numeric share shows as 0.
                        sprOwnership_Sheet1.Cells[i, 6].Text = Convert.ToString( Conversion.Val(Owner.PercentageOfShare)); // Percentage of shares

                        i++;
                    }
                }
                finally
                {
                    
                }
            }

            // Immediate parent company details of a foreign company fill
            // sprFrnCompImmediatePrntCompDtls_Sheet1. This sheet has no separate country-code
            // column.
            if (ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls is not null)
            {
                i = 0;
                try
                {
                    foreach (var frnCompImmediatePrntCompDtl in ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls)
                    {
                        if (i >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1)
                        {
                            sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        // The columns are name 0, address 1, city 2, state 3, country 4, PIN 5,
                        // ZIP 6, residence 7, PAN 8, registration number 9.
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 0].Text = frnCompImmediatePrntCompDtl.Name; // Name
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 1].Text = frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 2].Text = frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.StateCode); // State
                        // Only in this section and the next is the country code null-checked. A
                        // null code leaves column 4 as it was instead of writing a "-" with an
                        // empty name.
                        if (frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode is not null)
                        {
                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode) + "-" + frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode; // Country
                        }
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 5].Text = Convert.ToString( frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 6].Text = frnCompImmediatePrntCompDtl.AddressDetailWithZipCode.ZipCode; // Zip Code
                        // The country of residence gets the same "<name>-<code>" display and null
                        // guard as the address country.
                        if (frnCompImmediatePrntCompDtl.CountryOfResidence is not null)
                        {
                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 7].Text =TPITRMod1. GetCountryName(frnCompImmediatePrntCompDtl.CountryOfResidence) + "-" + frnCompImmediatePrntCompDtl.CountryOfResidence; // Country of Residence
                        }
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 8].Text = frnCompImmediatePrntCompDtl.PAN; // PAN
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 9].Text = frnCompImmediatePrntCompDtl.TaxpayerRegNumber; // Taxpayer Registration Number

                        i++;
                    }
                }
                finally
                {
                    
                }
            }

            // The ultimate parent company section repeats the immediate parent logic column for
            // column, writing to sprFrnCompUltimatePrntCompDtls_Sheet1.
            if (ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls is not null)
            {
                i = 0;
                try
                {
                    foreach (var frnCompUltimatePrntCompDtl in ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls)
                    {
                        if (i >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1)
                        {
                            sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 0].Text = frnCompUltimatePrntCompDtl.Name; // Name
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 1].Text = frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.AddrDetail; // Address Details
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 2].Text = frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CityOrTownOrDistrict; // City or Town or District
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.StateCode); // State
                        // A null country code leaves column 4 unchanged, as in the
                        // immediate-parent section.
                        if (frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode is not null)
                        {
                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode) + "-" + frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode; // Country
                        }
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 5].Text = Convert.ToString( frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.PinCode); // PIN Code
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 6].Text = frnCompUltimatePrntCompDtl.AddressDetailWithZipCode.ZipCode; // Zip Code
                        // A null country of residence leaves column 7 unchanged.
                        if (frnCompUltimatePrntCompDtl.CountryOfResidence is not null)
                        {
                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 7].Text =TPITRMod1. GetCountryName(frnCompUltimatePrntCompDtl.CountryOfResidence) + "-" + frnCompUltimatePrntCompDtl.CountryOfResidence; // Country of Residence
                        }
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 8].Text = frnCompUltimatePrntCompDtl.PAN; // PAN
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 9].Text = frnCompUltimatePrntCompDtl.TaxpayerRegNumber; // Taxpayer Registration Number

                        i++;
                    }
                }
                finally
                {
                   
                }
            }

            // The nature-of-company grid has a fixed set of eight rows, and only column 1 is
            // written. Each row is tied to one flag by position, so the sheet's row order must
            // match the order of the checks below.
            if (ITR6.PartA_GEN2For6.NatureOfComp is not null)
            {
                // Each of the eight flags follows the same rule: exact "Y" gives "Yes", and
                // anything else, null included, gives "No". When NatureOfComp itself is null, the
                // whole grid is left untouched.
                if (ITR6.PartA_GEN2For6.NatureOfComp.PubSectCompUs2_36AFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 1 of the grid holds the RBI company flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.RBICompFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 2 holds the flag for companies with less than 40 percent shares held by
                // government or RBI.
                if (ITR6.PartA_GEN2For6.NatureOfComp.CompLes40PercSharGovRBIFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 3 holds the banking company flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.BankCompUs5Flg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 4 holds the scheduled bank flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.SchedBankOfRBIActFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 5 holds the IRDA-registered company flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.CompWithIRDARegisterFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 6 holds the non-banking financial institution flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.NonBankFIICompFlg == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }

                // Row 7 holds the unlisted company flag.
                if (ITR6.PartA_GEN2For6.NatureOfComp.CompanyUnlistedFlag == "Y")
                {
                    sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "Yes"; // Accessing the range of cells using Cells collection
                }
                else
                {
                    sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "No"; // Accessing the range of cells using Cells collection
                }
            }

            // Only NatOfBus is checked for null. Its NatureOfBusiness list is enumerated directly,
            // so that list must be non-null whenever NatOfBus is present.
            if (ITR6.PartA_GEN2For6.NatOfBus is not null)
            {
                i = 0;
                try
                {
                    // Each business activity fills one row: code in column 0, trade name in 1,
                    // description in 2. The same spare-row growth applies as in every other sheet.
                    foreach (var BusinessActivity in ITR6.PartA_GEN2For6.NatOfBus.NatureOfBusiness)
                    {
                        if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        {
                            sprBusinessActivity_Sheet1.RowCount += 1; // Add a new row if the index is out of range
                        }

                        sprBusinessActivity_Sheet1.Cells[i, 0].Text = BusinessActivity.Code; // Code
                        sprBusinessActivity_Sheet1.Cells[i, 1].Text = BusinessActivity.TradeName1; // Trade Name
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = BusinessActivity.Description; // Description

                        i++;
                    }
                }
                finally
                {
                     
                }
            }

            // Part A Code Ends Here..  
        }




        #endregion
    }
}
