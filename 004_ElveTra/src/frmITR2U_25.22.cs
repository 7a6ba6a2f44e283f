/*
 * Copies a parsed ITR-2 JSON object into this form: the verification and tax return preparer
 * fields, the salary schedule and its detail grids, and the house property schedule with its
 * co-owner, tenant and loan-interest grids. The walk is top-down. Each employer fills one row of
 * the salary grid, and each property fills one column of the house property grid. Child records
 * are appended to their own grids or to the dtSal_89A table, tagged with the 1-based number of
 * their parent employer or property. Grids grow one row at a time as entries arrive. The
 * loan-interest change handler runs once for each property that has interest details, and the
 * house property change handler runs once at the end.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {    

    /// <summary>
    /// Reads objJSon but never reassigns it, so the ref changes nothing for the caller. Any section
    /// that is missing from the JSON leaves the matching controls with whatever values they already
    /// held.
    /// </summary>
    private void ImportSchedule_Var_TRP_S_HP(ref BriteRex.API21.ITR2U_25MainJson objJSon)
    {
        txtFullName.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerName;
        txtFatherName.Text = objJSon.ITR.ITR2.Verification.Declaration.FatherName;
        txtVerificationPAN.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerPAN;
        // The IsDate test stops Conversions.ToDate from throwing on an empty or unparsable date.
        // If the date fails the test, mskFormDate keeps its previous text.
        if (Information.IsDate(objJSon.ITR.ITR2.Verification.Date))
        {
            mskFormDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Verification.Date), "dd/MM/yyyy");
        }
        txtVerPlace.Text = objJSon.ITR.ITR2.Verification.Place;
        // The ?? "" lets a null capacity fall through with no match. Codes S, R and K select items
        // 0, 1 and 2. Any other code leaves the combo box selection unchanged.
        switch (objJSon.ITR.ITR2.Verification.Capacity ?? "")
        {
            case "S":
                {
                    cboCapacity.SelectedIndex = 0;
                    break;
                }

            case "R":
                {
                    cboCapacity.SelectedIndex = 1;
                    break;
                }

            case "K":
                {
                    cboCapacity.SelectedIndex = 2;
                    break;
                }
        }
        // The preparer block is optional. Without it, the three preparer text boxes are not
        // touched.
        if (!Information.IsNothing(objJSon.ITR.ITR2.TaxReturnPreparer))
        {
            txtTRPIDNo.Text = objJSon.ITR.ITR2.TaxReturnPreparer.IdentificationNoOfTRP;
            txtTRPName.Text = objJSon.ITR.ITR2.TaxReturnPreparer.NameOfTRP;
            // ReImbFrmGov is converted with Conversions.ToString, so a numeric amount appears as
            // its plain string form in the text box.
            txtTRPAmount.Text = Conversions.ToString(objJSon.ITR.ITR2.TaxReturnPreparer.ReImbFrmGov);
        }

        {
            // schedule2Index is the row of the current employer in sprSalary_Sheet1. Plus one, it
            // is also the employer number written into every child grid row and every 89A DataRow,
            // which is how those rows link back to an employer.
            int schedule2Index = 0;
            // Both ScheduleS and its Salaries list must be present. The schedule totals below sit
            // inside this block, so they are skipped when Salaries is null even if ScheduleS
            // exists.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.Salaries))
            {
                int count88 = 0;
                // Show Schedule S (Salary) 
                foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.SalariesJson varsal in objJSon.ITR.ITR2.ScheduleS.Salaries)
                {
                    // The salary grid grows only when the index passes the last row. For example,
                    // with RowCount 3, employer index 3 raises RowCount to 4, so no spare empty
                    // row is kept.
                    if (schedule2Index > sprSalary_Sheet1.RowCount - 1)
                    {
                        sprSalary_Sheet1.RowCount += 1;
                    }

                    sprSalary_Sheet1.Cells[schedule2Index, 0].Text = varsal.NameOfEmployer;
                    // The nature-of-employment code is translated by clsITRItems.EmployerCategory
                    // before it is stored in column 13.
                    sprSalary_Sheet1.Cells[schedule2Index, 13].Value = clsITRItems.EmployerCategory(varsal.NatureOfEmployment);
                    sprSalary_Sheet1.Cells[schedule2Index, 1].Value = varsal.TANofEmployer;
                    sprSalary_Sheet1.Cells[schedule2Index, 14].Text = varsal.AddressDetail.AddrDetail;
                    sprSalary_Sheet1.Cells[schedule2Index, 15].Text = varsal.AddressDetail.CityOrTownOrDistrict;
                    sprSalary_Sheet1.Cells[schedule2Index, 16].Text = TPITRMod1.DecodeState(varsal.AddressDetail.StateCode);
                    sprSalary_Sheet1.Cells[schedule2Index, 17].Text = Conversions.ToString(varsal.AddressDetail.PinCode);
                    // When a ZipCode is present, it overwrites the PinCode just written to column
                    // 17, so only one of the two values is shown.
                    if (!Information.IsNothing(varsal.AddressDetail.ZipCode))
                    {
                        sprSalary_Sheet1.Cells[schedule2Index, 17].Text = varsal.AddressDetail.ZipCode;
                    }

                    sprSalary_Sheet1.Cells[schedule2Index, 12].Text = Conversions.ToString(varsal.Salarys.GrossSalary);
                    sprSalary_Sheet1.Cells[schedule2Index, 2].Text = Conversions.ToString(varsal.Salarys.Salary);
                    sprSalary_Sheet1.Cells[schedule2Index, 8].Text = Conversions.ToString(varsal.Salarys.IncomeNotified89A);
                    sprSalary_Sheet1.Cells[schedule2Index, 10].Text = Conversions.ToString(varsal.Salarys.IncomeNotifiedOther89A);
                    if (!Information.IsNothing(varsal.Salarys.IncomeNotified89AType))
                    {
                        foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.IncomeNotified89ATypeJson a89 in varsal.Salarys.IncomeNotified89AType)
                        {
                            // Each section 89A entry becomes a row in dtSal_89A. The row carries
                            // the current assessee number and assessment year, uses column 8's Tag
                            // as its description, stores the employer number in Col1, and stores
                            // the country (looked up through Get89ACountry) and amount in Col2 and
                            // Col3.
                            DataRow dr = dtSal_89A.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSalary_Sheet1.Columns[8].Tag;
                            dr["Col1"] = (schedule2Index + 1);
                            dr["Col2"] = clsITRItems.Get89ACountry(a89.NOT89ACountrycode);
                            dr["Col3"] = a89.NOT89AAmount;
                            dtSal_89A.Rows.Add(dr);
                        }
                    }

                    // count88 is the next free row. It starts at the target grid's
                    // NonEmptyRowCount so that rows already written for earlier employers are
                    // kept.
                    count88 = (int)sprSal172_Sheet1.NonEmptyRowCount;
                    if (!Information.IsNothing(varsal.Salarys.NatureOfSalary))
                    {
                        // The salary-nature grid re-seeds the start position from its own count.
                        // For example, if employer 1 wrote two rows, employer 2 starts writing at
                        // row 2.
                        count88 = (int)sprsal171_Sheet1.NonEmptyRowCount;
                        foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfSalaryJson.OthersIncDtlsJson others1 in varsal.Salarys.NatureOfSalary.OthersIncDtls)
                        {
                            // The test uses >= RowCount - 1, so one spare empty row always remains
                            // at the bottom. For example, with RowCount 5 and count88 4, RowCount
                            // becomes 6 before row 4 is written.
                            if (count88 >= sprsal171_Sheet1.RowCount - 1)
                            {
                                sprsal171_Sheet1.RowCount += 1;
                            }

                            // Column 0 holds the employer number (schedule2Index + 1), which ties
                            // each detail row to its salary row.
                            sprsal171_Sheet1.Cells[count88, 0].Value = schedule2Index + 1;
                            sprsal171_Sheet1.Cells[count88, 1].Value = others1.NatureDesc;
                            sprsal171_Sheet1.Cells[count88, 3].Text = others1.OthNatOfInc;
                            sprsal171_Sheet1.Cells[count88, 2].Value = others1.OthAmount;
                            count88 = (short)(count88 + 1);
                        }
                    }

                    // Perquisite value goes in column 4 of the employer row. Its itemised details
                    // go to sprSal172 below.
                    sprSalary_Sheet1.Cells[schedule2Index, 4].Text = Conversions.ToString(varsal.Salarys.ValueOfPerquisites);
                    // The perquisites grid appends after its own non-empty rows, with the same
                    // spare-row growth rule as the salary-nature grid.
                    count88 = (int)sprSal172_Sheet1.NonEmptyRowCount;
                    if (!Information.IsNothing(varsal.Salarys.NatureOfPerquisites))
                    {
                        foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson others2 in varsal.Salarys.NatureOfPerquisites.OthersIncDtls)
                        {
                            if (count88 >= sprSal172_Sheet1.RowCount - 1)
                            {
                                sprSal172_Sheet1.RowCount += 1;
                            }

                            sprSal172_Sheet1.Cells[count88, 0].Value = schedule2Index + 1;
                            sprSal172_Sheet1.Cells[count88, 1].Value = others2.NatureDesc;
                            sprSal172_Sheet1.Cells[count88, 3].Text = others2.OthNatOfInc;
                            sprSal172_Sheet1.Cells[count88, 2].Value = others2.OthAmount;
                            count88 = (short)(count88 + 1);
                        }
                    }

                    // Profits in lieu of salary go in column 6. Their itemised details go to
                    // sprSal173.
                    sprSalary_Sheet1.Cells[schedule2Index, 6].Text = Conversions.ToString(varsal.Salarys.ProfitsinLieuOfSalary);
                    // Unlike the two blocks above, this one also checks that OthersIncDtls is
                    // present before it enumerates the list.
                    count88 = (int)sprSal173_Sheet1.NonEmptyRowCount;
                    if (!Information.IsNothing(varsal.Salarys.NatureOfProfitInLieuOfSalary) && !Information.IsNothing(varsal.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls))
                    {
                        foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.OthersIncDtlsJson others3 in varsal.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                        {
                            if (count88 >= sprSal173_Sheet1.RowCount - 1)
                            {
                                sprSal173_Sheet1.RowCount += 1;
                            }

                            sprSal173_Sheet1.Cells[count88, 0].Value = (schedule2Index + 1);
                            sprSal173_Sheet1.Cells[count88, 1].Value = others3.NatureDesc;
                            sprSal173_Sheet1.Cells[count88, 3].Text = others3.OthNatOfInc;
                            sprSal173_Sheet1.Cells[count88, 2].Value = others3.OthAmount;
                            count88 = (short)(count88 + 1);
                        }
                    }
                    // The employer index advances only after all of this employer's child rows are
                    // written, so every child row carries the right employer number.
                    schedule2Index = (short)(schedule2Index + 1);
                }
                // Show Allowance & Exempt OthersIncDtls
                count88 = 0;
                // count88 was reset to 0 just above, so allowance details overwrite the grid from
                // row 0 rather than appending after existing rows.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10))
                {
                    foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsJson others in objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (count88 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                        {
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        }

                        // SalNatureDesc is stored as a cell Value, while the description and
                        // amount are stored as Text in columns 2 and 1.
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)count88, 0].Value = others.SalNatureDesc;
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)count88, 2].Text = others.SalOthNatOfInc;
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)count88, 1].Text = Conversions.ToString(others.SalOthAmount);
                        count88 = (short)(count88 + 1);
                    }
                }

                // Schedule totals are copied exactly as the JSON gives them. Nothing here
                // recomputes them from the rows imported above.
                txtTotalGrossSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotalGrossSalary);
                txtTotalOtherAllowance.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.AllwncExtentExemptUs10);
                txtIncreliefus89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Increliefus89A);
                txtNetSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.NetSalary);
                txtDeductionUS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUS16);
                txtSal16ia.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUnderSection16ia);
                txtSal16ii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.EntertainmntalwncUs16ii);
                txtSal16iii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.ProfessionalTaxUs16iii);
                txtSalaryIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotIncUnderHeadSalaries);
            }
            // Import Var House Propery
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP))
            {
                // PropertyNo picks the grid column: property n is written to column n + 1, and
                // column 0 is never written here. OwnerNo, TenantNo and Schedule3Index are never
                // reset between properties, so co-owner, tenant and interest rows for all
                // properties pile up in one list starting at row 0.
                short PropertyNo = 0;
                short OwnerNo = 0;
                short TenantNo = 0;
                int Schedule3Index = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP.PropertyDetails))
                {
                    // Show ITR2 Schedull HP detials
                    foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson varhp in objJSon.ITR.ITR2.ScheduleHP.PropertyDetails)
                    {
                        // Once PropertyNo reaches ColumnCount - 1, the target column PropertyNo +
                        // 1 would be at or past the current column count, so HPAdvanceNext is
                        // called first. For example, with ColumnCount 2, the second property
                        // (PropertyNo 1) triggers the call.
                        if (PropertyNo >= sprHouseProperty_Sheet1.ColumnCount - 1)
                        {
                            HPAdvanceNext();
                        }

                        // Rows 0 to 3 hold the address, rows 20 and 21 hold the country name and
                        // zip, and rows 22 and 23 hold the owner codes. Unlike the salary grid,
                        // both PinCode and ZipCode are kept here, each in its own row.
                        sprHouseProperty_Sheet1.Cells[0, PropertyNo + 1].Text = varhp.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, PropertyNo + 1].Text = varhp.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, PropertyNo + 1].Text = TPITRMod1.DecodeState(varhp.AddressDetailWithZipCode.StateCode);
                        sprHouseProperty_Sheet1.Cells[20, PropertyNo + 1].Text = TPITRMod1.GetCountryName(varhp.AddressDetailWithZipCode.CountryCode);
                        sprHouseProperty_Sheet1.Cells[3, PropertyNo + 1].Text = Conversions.ToString(varhp.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[21, PropertyNo + 1].Text = varhp.AddressDetailWithZipCode.ZipCode;
                        sprHouseProperty_Sheet1.Cells[22, PropertyNo + 1].Value = varhp.PropertyOwner;
                        sprHouseProperty_Sheet1.Cells[23, PropertyNo + 1].Value = varhp.PropertyOwnerOther;
                        // Only the exact string YES ticks the co-owned cell in row 4. Null,
                        // lower-case or any other value stores false.
                        if ((varhp.PropCoOwnedFlg ?? "") == "YES")
                        {
                            sprHouseProperty_Sheet1.Cells[4, PropertyNo + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, PropertyNo + 1].Value = false;
                        }

                        // Conversion.Val reads the leading number of the share text, and the
                        // result is stored as a fraction in row 5. For example, 50 becomes 0.5,
                        // and text with no leading digits becomes 0.
                        sprHouseProperty_Sheet1.Cells[5, PropertyNo + 1].Value = Conversion.Val(varhp.AsseseeShareProperty) / 100d;
                        if (!Information.IsNothing(varhp.CoOwners))
                        {
                            foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson varowner in varhp.CoOwners)
                            {
                                // The co-owner grid uses the same spare-row rule: it grows when
                                // OwnerNo reaches RowCount - 1.
                                if (OwnerNo >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                {
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                }

                                // The property number is stored as text in column 0, computed as
                                // the short PropertyNo + 1. It links the co-owner row to its
                                // property column.
                                sprITR2CoOwnerProp_Sheet1.Cells[OwnerNo, 0].Text = Conversions.ToString((short)(PropertyNo + 1));
                                sprITR2CoOwnerProp_Sheet1.Cells[OwnerNo, 1].Text = varowner.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[OwnerNo, 2].Text = varowner.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[OwnerNo, 3].Text = varowner.Aadhaar_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[OwnerNo, 4].Text = Conversions.ToString(varowner.PercentShareProperty);
                                OwnerNo = (short)(OwnerNo + 1);
                            }
                        }

                        // Let-out codes L, S and D become display text in row 6. Any other code,
                        // including null, leaves the cell unchanged.
                        switch (varhp.ifLetOut ?? "")
                        {
                            case "L":
                                {
                                    sprHouseProperty_Sheet1.Cells[6, (int)(PropertyNo + 1L)].Text = "Let Out";
                                    break;
                                }
                            case "S":
                                {
                                    sprHouseProperty_Sheet1.Cells[6, (int)(PropertyNo + 1L)].Text = "Self-Occupied";
                                    break;
                                }
                            case "D":
                                {
                                    sprHouseProperty_Sheet1.Cells[6, (int)(PropertyNo + 1L)].Text = "Deemed let out";
                                    break;
                                }
                        }

                        // Tenants follow the same pattern as co-owners, each tagged with its
                        // property number in column 0.
                        if (!Information.IsNothing(varhp.TenantDetails))
                        {
                            foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson vartenant in varhp.TenantDetails)
                            {
                                if (TenantNo >= sprTenantDetails_Sheet1.RowCount - 1)
                                {
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                }

                                sprTenantDetails_Sheet1.Cells[TenantNo, 0].Text = Conversions.ToString((short)(PropertyNo + 1));
                                sprTenantDetails_Sheet1.Cells[TenantNo, 1].Text = vartenant.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[TenantNo, 2].Text = vartenant.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[TenantNo, 3].Text = vartenant.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[TenantNo, 4].Text = vartenant.PANTANofTenant;
                                TenantNo = (short)(TenantNo + 1);
                            }
                        }

                        // Rent figures fill rows 9 to 19 of the property's column. Annual letable
                        // value is stored as a Value, and the remaining figures are stored as
                        // converted Text.
                        if (!Information.IsNothing(varhp.Rentdetails))
                        {
                            sprHouseProperty_Sheet1.Cells[9, PropertyNo + 1].Value = varhp.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.AnnualOfPropOwned);
                            sprHouseProperty_Sheet1.Cells[15, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[16, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[17, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[18, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[19, PropertyNo + 1].Text = Conversions.ToString(varhp.Rentdetails.IncomeOfHP);
                            // Import Schedule 24-B Detail
                            if (!Information.IsNothing(varhp.Rentdetails.Section24B) && !Information.IsNothing(varhp.Rentdetails.Section24B.Section24BDtls))
                            {
                                foreach (BriteRex.API21.ITR2U_25MainJson.ITRJson.Section24BJSon.Section24BDtlsJson vapHPInterest in varhp.Rentdetails.Section24B.Section24BDtls)
                                {
                                    // The interest grid grows with the same spare-row rule, and
                                    // Schedule3Index keeps counting across properties.
                                    if (Schedule3Index >= sprHPInterest_Sheet1.RowCount - 1)
                                    {
                                        sprHPInterest_Sheet1.RowCount += 1;
                                    }

                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 0].Text = Conversions.ToString((short)(PropertyNo + 1));
                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 1].Value = vapHPInterest.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 2].Text = vapHPInterest.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 3].Text = vapHPInterest.LoanAccNoOfBankOrInstnRefNo;
                                    // The loan date is written as dd/MM/yyyy only when it parses
                                    // as a date. Otherwise column 4 keeps its previous text.
                                    if (Information.IsDate(vapHPInterest.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[Schedule3Index, 4].Text = Strings.Format(Conversions.ToDate(vapHPInterest.DateofLoan), "dd/MM/yyyy");
                                    }

                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 5].Text = Conversions.ToString(vapHPInterest.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 6].Text = Conversions.ToString(vapHPInterest.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[Schedule3Index, 7].Text = Conversions.ToString(vapHPInterest.InterestUs24B);
                                    Schedule3Index += 1;
                                }
                                // The interest change handler is called directly with null sender
                                // and null arguments, once per property that has interest details,
                                // and only after all of that property's rows are written.
                                sprHPInterest_Change(null, null);
                            }
                        }

                        // PropertyNo advances only after every child grid has been filled for this
                        // property, so the tags written in column 0 stay correct.
                        PropertyNo = (short)(PropertyNo + 1);
                    }
                }

                // Pass-through income and total house property income are taken as given. They are
                // not summed from the property columns.
                txtHPPassInc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.TotalIncomeChargeableUnHP);
            }
            // The change handler runs even when ScheduleHP is absent. It receives a new SpreadView
            // over sprHouseProperty with 0 and 1 as the ChangeEventArgs row and column, so it sees
            // a change at row 0 of the first property column.
            sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }
    }
    } // End Class

} // End Namespace
