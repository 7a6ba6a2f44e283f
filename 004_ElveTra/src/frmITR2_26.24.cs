/*
 * Copies an ITR-2 JSON return into the form: the verification block, the tax return preparer, the
 * salary schedule and the house property schedule. Scalar values go into text boxes. Each salary
 * entry becomes a row, and its breakdown items are appended to three detail grids tagged with the
 * employer's 1-based number. Each property becomes a column, and its co-owners, tenants and loans
 * go to side grids tagged with the property's 1-based number. A section whose JSON node is null is
 * skipped, leaving its controls untouched, and the method ends by calling the house property
 * grid's change handler directly.
 */
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The JSON is only read here; the ref is not reassigned. Growing the grids assumes they
        /// start with at least one row (or, for the property grid, one label column plus data
        /// columns), because every append test compares against RowCount - 1 or ColumnCount - 1.
        /// </summary>
        private void ImportSchedule_Var_TRP_S_HP(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            txtFullName.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = objJSon.ITR.ITR2.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerPAN;
            // The date is written only when it parses as a date; otherwise the masked box keeps
            // its previous text rather than being cleared. Parsed dates are reformatted to
            // day/month/year, so a parsed 5 March 2024 shows as 05/03/2024.
            if (Information.IsDate(objJSon.ITR.ITR2.Verification.Date))
            {
                mskFormDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Verification.Date), "dd/MM/yyyy");
            }

            txtVerPlace.Text = objJSon.ITR.ITR2.Verification.Place;
            // The capacity code maps to a fixed combo position: S to 0, R to 1, K to 2. The
            // comparison is binary, so it is case-sensitive. Any other code, including null (which
            // the VB comparison treats as an empty string), leaves the current selection
            // unchanged.
            string strCapacity = objJSon.ITR.ITR2.Verification.Capacity;
            if (Operators.CompareString(strCapacity, "S", false) == 0)
            {
                cboCapacity.SelectedIndex = 0;
            }
            else if (Operators.CompareString(strCapacity, "R", false) == 0)
            {
                cboCapacity.SelectedIndex = 1;
            }
            else if (Operators.CompareString(strCapacity, "K", false) == 0)
            {
                cboCapacity.SelectedIndex = 2;
            }

            // Preparer fields are filled only when the node exists. The reimbursement amount is
            // converted to text with Conversions.ToString, so a number such as 1500 appears as
            // "1500".
            if (!Information.IsNothing(objJSon.ITR.ITR2.TaxReturnPreparer))
            {
                txtTRPIDNo.Text = objJSon.ITR.ITR2.TaxReturnPreparer.IdentificationNoOfTRP;
                txtTRPName.Text = objJSon.ITR.ITR2.TaxReturnPreparer.NameOfTRP;
                txtTRPAmount.Text = Conversions.ToString(objJSon.ITR.ITR2.TaxReturnPreparer.ReImbFrmGov);
            }

            // CountRow is the salary row index. While it runs, it is also the zero-based employer
            // number written (plus one) into column 0 of each detail grid, which links a detail
            // line back to its employer row.
            short CountRow = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.Salaries))
                {
                    short countRowOther;
                    foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.SalariesJson objSalary in objJSon.ITR.ITR2.ScheduleS.Salaries)
                    {
                        // This test grows the salary sheet only when CountRow equals RowCount, so
                        // the sheet ends with exactly as many rows as needed. The detail grids
                        // below use >= RowCount - 1 instead and so keep one spare row at the
                        // bottom.
                        if (CountRow > checked(sprSalary_Sheet1.RowCount - 1))
                        {
                            int rowCount = sprSalary_Sheet1.RowCount;
                            sprSalary_Sheet1.RowCount = checked(rowCount + 1);
                        }

                        sprSalary_Sheet1.Cells[CountRow, 0].Text = objSalary.NameOfEmployer;
                        // Column 13 holds the employer category that clsITRItems.EmployerCategory
                        // derives from the nature-of-employment code. Columns 14 to 17 hold the
                        // employer address, with the state code decoded to a name by
                        // TPITRMod1.DecodeState.
                        sprSalary_Sheet1.Cells[CountRow, 13].Value = clsITRItems.EmployerCategory(objSalary.NatureOfEmployment);
                        sprSalary_Sheet1.Cells[CountRow, 1].Value = objSalary.TANofEmployer;
                        sprSalary_Sheet1.Cells[CountRow, 14].Text = objSalary.AddressDetail.AddrDetail;
                        sprSalary_Sheet1.Cells[CountRow, 15].Text = objSalary.AddressDetail.CityOrTownOrDistrict;
                        sprSalary_Sheet1.Cells[CountRow, 16].Text = TPITRMod1.DecodeState(objSalary.AddressDetail.StateCode);
                        sprSalary_Sheet1.Cells[CountRow, 17].Text = Conversions.ToString(objSalary.AddressDetail.PinCode);
                        // Column 17 first gets the PIN code. When the address also carries a zip
                        // code, the zip code overwrites it, so only one of the two is shown.
                        if (!Information.IsNothing(objSalary.AddressDetail.ZipCode))
                        {
                            sprSalary_Sheet1.Cells[CountRow, 17].Text = objSalary.AddressDetail.ZipCode;
                        }

                        // Salary figures use fixed columns: 12 gross salary, 2 salary, 4
                        // perquisites, 6 profits in lieu of salary. The breakdown of each figure
                        // is appended to its own detail grid.
                        sprSalary_Sheet1.Cells[CountRow, 12].Text = Conversions.ToString(objSalary.Salarys.GrossSalary);
                        sprSalary_Sheet1.Cells[CountRow, 2].Text = Conversions.ToString(objSalary.Salarys.Salary);
                        countRowOther = checked((short)sprSal172_Sheet1.NonEmptyRowCount);
                        if (!Information.IsNothing(objSalary.Salarys.NatureOfSalary))
                        {
                            // Detail rows for 17(1) are appended after the rows that already hold
                            // data. NonEmptyRowCount is used as the next free index, so if 3 rows
                            // are filled, the first new line goes to row 3. Because of this,
                            // details from several employers accumulate rather than overwrite. It
                            // assumes the filled rows are contiguous from the top.
                            countRowOther = checked((short)sprsal171_Sheet1.NonEmptyRowCount);
                            foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfSalaryJson.OthersIncDtlsJson objOther in objSalary.Salarys.NatureOfSalary.OthersIncDtls)
                            {
                                // Example: with RowCount 4 and countRowOther 3, the test 3 >= 3
                                // grows the grid to 5 before row 3 is written, leaving row 4
                                // empty. Every checked short cast here throws OverflowException
                                // past 32767 rows.
                                if (countRowOther >= checked(sprsal171_Sheet1.RowCount - 1))
                                {
                                    int rowCount1 = sprsal171_Sheet1.RowCount;
                                    sprsal171_Sheet1.RowCount = checked(rowCount1 + 1);
                                }

                                // Column 0 holds the 1-based employer number. Columns 1 to 3 hold
                                // the nature code, the amount and the free-text description of
                                // other income.
                                sprsal171_Sheet1.Cells[countRowOther, 0].Value = CountRow + 1;
                                sprsal171_Sheet1.Cells[countRowOther, 1].Value = objOther.NatureDesc;
                                sprsal171_Sheet1.Cells[countRowOther, 3].Text = objOther.OthNatOfInc;
                                sprsal171_Sheet1.Cells[countRowOther, 2].Value = objOther.OthAmount;
                                countRowOther = checked((short)(countRowOther + 1));
                            }
                        }

                        sprSalary_Sheet1.Cells[CountRow, 4].Text = Conversions.ToString(objSalary.Salarys.ValueOfPerquisites);
                        // The perquisite details (17(2)) use the same append scheme and column
                        // layout as the 17(1) grid. Their start index is recomputed from that
                        // grid's own filled-row count.
                        countRowOther = checked((short)sprSal172_Sheet1.NonEmptyRowCount);
                        if (!Information.IsNothing(objSalary.Salarys.NatureOfPerquisites))
                        {
                            foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson objOther in objSalary.Salarys.NatureOfPerquisites.OthersIncDtls)
                            {
                                if (countRowOther >= checked(sprSal172_Sheet1.RowCount - 1))
                                {
                                    int rowCount2 = sprSal172_Sheet1.RowCount;
                                    sprSal172_Sheet1.RowCount = checked(rowCount2 + 1);
                                }

                                sprSal172_Sheet1.Cells[countRowOther, 0].Value = CountRow + 1;
                                sprSal172_Sheet1.Cells[countRowOther, 1].Value = objOther.NatureDesc;
                                sprSal172_Sheet1.Cells[countRowOther, 3].Text = objOther.OthNatOfInc;
                                sprSal172_Sheet1.Cells[countRowOther, 2].Value = objOther.OthAmount;
                                countRowOther = checked((short)(countRowOther + 1));
                            }
                        }

                        sprSalary_Sheet1.Cells[CountRow, 6].Text = Conversions.ToString(objSalary.Salarys.ProfitsinLieuOfSalary);
                        countRowOther = checked((short)sprSal173_Sheet1.NonEmptyRowCount);
                        // The profits-in-lieu details (17(3)) are read only when both the nature
                        // node and its detail list exist. Items are appended after the existing
                        // filled rows with the same column layout as the other detail grids.
                        if (!(Information.IsNothing(objSalary.Salarys.NatureOfProfitInLieuOfSalary) || Information.IsNothing(objSalary.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)))
                        {
                            foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.OthersIncDtlsJson objOther in objSalary.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                            {
                                if (countRowOther >= checked(sprSal173_Sheet1.RowCount - 1))
                                {
                                    int rowCount3 = sprSal173_Sheet1.RowCount;
                                    sprSal173_Sheet1.RowCount = checked(rowCount3 + 1);
                                }

                                sprSal173_Sheet1.Cells[countRowOther, 0].Value = CountRow + 1;
                                sprSal173_Sheet1.Cells[countRowOther, 1].Value = objOther.NatureDesc;
                                sprSal173_Sheet1.Cells[countRowOther, 3].Text = objOther.OthNatOfInc;
                                sprSal173_Sheet1.Cells[countRowOther, 2].Value = objOther.OthAmount;
                                countRowOther = checked((short)(countRowOther + 1));
                            }
                        }

                        CountRow = checked((short)(CountRow + 1));
                    }

                    // CountRow is reset so the exempt allowances fill their grid from row 0 and
                    // overwrite any earlier rows. The detail grids above append instead.
                    CountRow = 0;
                    if (!(Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10) || Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)))
                    {
                        foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsJson objOtherAllowance in objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                        {
                            if (CountRow >= checked(sprOtherAllowanceDetails_Sheet1.RowCount - 1))
                            {
                                int rowCount4 = sprOtherAllowanceDetails_Sheet1.RowCount;
                                sprOtherAllowanceDetails_Sheet1.RowCount = checked(rowCount4 + 1);
                            }

                            // Column 0 gets the allowance nature code and column 1 the amount.
                            // Column 2, a free-text description, is written only when the JSON
                            // supplies one, so a null leaves the cell's earlier text in place.
                            sprOtherAllowanceDetails_Sheet1.Cells[CountRow, 0].Value = objOtherAllowance.SalNatureDesc;
                            if (!Information.IsNothing(objOtherAllowance.SalOthNatOfInc))
                            {
                                sprOtherAllowanceDetails_Sheet1.Cells[CountRow, 2].Text = objOtherAllowance.SalOthNatOfInc;
                            }

                            sprOtherAllowanceDetails_Sheet1.Cells[CountRow, 1].Text = Conversions.ToString(objOtherAllowance.SalOthAmount);
                            CountRow = checked((short)(CountRow + 1));
                        }
                    }

                    // The salary totals are copied exactly as stored in the JSON and are not
                    // recomputed from the grid rows. They are set only when the Salaries list
                    // exists, because this block sits inside that check.
                    txtTotalGrossSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotalGrossSalary);
                    txtTotalOtherAllowance.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.AllwncExtentExemptUs10);
                    txtNetSalary.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.NetSalary);
                    txtDeductionUS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUS16);
                    txtSal16ia.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.DeductionUnderSection16ia);
                    txtSal16ii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.EntertainmntalwncUs16ii);
                    txtSal16iii.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.ProfessionalTaxUs16iii);
                    txtSalaryIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.TotIncUnderHeadSalaries);
                }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP))
            {
                // Each counter below runs across all properties, not per property. Co-owner,
                // tenant and loan rows for every property therefore fill their grids in one
                // continuous run starting at row 0. Column 0 of each row tells which property the
                // row belongs to.
                short CountRowProperty = 0;
                short CountRowCoOwner = 0;
                short CountRowTenant = 0;
                var CountRowInterest = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP.PropertyDetails))
                {
                    foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson objProperty in objJSon.ITR.ITR2.ScheduleHP.PropertyDetails)
                    {
                        // Properties are laid out as columns, with column 0 left for labels, so
                        // property n (from zero) goes to column n + 1. Example: with ColumnCount
                        // 2, the first property fits in column 1. For the second, 1 >= 1 triggers
                        // HPAdvanceNext before column 2 is written. The code relies on that call
                        // to make column 2 available.
                        if (CountRowProperty >= checked(sprHouseProperty_Sheet1.ColumnCount - 1))
                        {
                            HPAdvanceNext();
                        }

                        // Rows 0 to 3 and 20 to 21 hold the address. The state code is decoded to
                        // a name and the country code to a country name through TPITRMod1 before
                        // display.
                        sprHouseProperty_Sheet1.Cells[0, checked(CountRowProperty + 1)].Text = objProperty.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, checked(CountRowProperty + 1)].Text = objProperty.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, checked(CountRowProperty + 1)].Text = TPITRMod1.DecodeState(objProperty.AddressDetailWithZipCode.StateCode);
                        sprHouseProperty_Sheet1.Cells[20, checked(CountRowProperty + 1)].Text = TPITRMod1.GetCountryName(objProperty.AddressDetailWithZipCode.CountryCode);
                        sprHouseProperty_Sheet1.Cells[3, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[21, checked(CountRowProperty + 1)].Text = objProperty.AddressDetailWithZipCode.ZipCode;
                        sprHouseProperty_Sheet1.Cells[22, checked(CountRowProperty + 1)].Value = objProperty.PropertyOwner;
                        sprHouseProperty_Sheet1.Cells[23, checked(CountRowProperty + 1)].Value = objProperty.PropertyOwnerOther;
                        // The co-owned check box is true only for the exact, case-sensitive string
                        // YES. Any other value, including null, clears it.
                        if (Operators.CompareString(objProperty.PropCoOwnedFlg, "YES", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[4, checked(CountRowProperty + 1)].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, checked(CountRowProperty + 1)].Value = false;
                        }

                        // The assessee's share is stored as a fraction. Conversion.Val reads the
                        // leading number from the text, so "50" becomes 0.5 and "62.5" becomes
                        // 0.625, while non-numeric text gives 0.
                        sprHouseProperty_Sheet1.Cells[5, checked(CountRowProperty + 1)].Value = Conversion.Val(objProperty.AsseseeShareProperty) / 100.0;
                        if (!Information.IsNothing(objProperty.CoOwners))
                        {
                            foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson objCoOwner in objProperty.CoOwners)
                            {
                                if (CountRowCoOwner >= checked(sprITR2CoOwnerProp_Sheet1.RowCount - 1))
                                {
                                    int rowCount5 = sprITR2CoOwnerProp_Sheet1.RowCount;
                                    sprITR2CoOwnerProp_Sheet1.RowCount = checked(rowCount5 + 1);
                                }

                                // The property number is written as text in column 0, followed by
                                // the co-owner's name, PAN, Aadhaar and percentage share.
                                sprITR2CoOwnerProp_Sheet1.Cells[CountRowCoOwner, 0].Text = Conversions.ToString(checked(CountRowProperty + 1));
                                sprITR2CoOwnerProp_Sheet1.Cells[CountRowCoOwner, 1].Text = objCoOwner.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CountRowCoOwner, 2].Text = objCoOwner.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CountRowCoOwner, 3].Text = objCoOwner.Aadhaar_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CountRowCoOwner, 4].Text = Conversions.ToString(objCoOwner.PercentShareProperty);
                                CountRowCoOwner = checked((short)(CountRowCoOwner + 1));
                            }
                        }

                        // The let-out code is turned into a display label: L for Let Out, S for
                        // Self-Occupied, D for Deemed let out. Any other code leaves the cell's
                        // existing text.
                        if (Operators.CompareString(objProperty.ifLetOut, "L", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, checked(CountRowProperty + 1)].Text = "Let Out";
                        }
                        else if (Operators.CompareString(objProperty.ifLetOut, "S", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, checked(CountRowProperty + 1)].Text = "Self-Occupied";
                        }
                        else if (Operators.CompareString(objProperty.ifLetOut, "D", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, checked(CountRowProperty + 1)].Text = "Deemed let out";
                        }

                        if (!Information.IsNothing(objProperty.TenantDetails))
                        {
                            foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson objTenant in objProperty.TenantDetails)
                            {
                                if (CountRowTenant >= checked(sprTenantDetails_Sheet1.RowCount - 1))
                                {
                                    int rowCount6 = sprTenantDetails_Sheet1.RowCount;
                                    sprTenantDetails_Sheet1.RowCount = checked(rowCount6 + 1);
                                }

                                // Tenant rows follow the co-owner pattern: the 1-based property
                                // number goes in column 0, followed by the tenant's name, PAN,
                                // Aadhaar and the PAN/TAN value.
                                sprTenantDetails_Sheet1.Cells[CountRowTenant, 0].Text = Conversions.ToString(checked(CountRowProperty + 1));
                                sprTenantDetails_Sheet1.Cells[CountRowTenant, 1].Text = objTenant.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[CountRowTenant, 2].Text = objTenant.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[CountRowTenant, 3].Text = objTenant.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[CountRowTenant, 4].Text = objTenant.PANTANofTenant;
                                CountRowTenant = checked((short)(CountRowTenant + 1));
                            }
                        }

                        if (!Information.IsNothing(objProperty.Rentdetails))
                        {
                            // Rent figures go to rows 9 to 19 of the property's column, from
                            // annual letable value down to income from the property. They are
                            // copied from the JSON as they are, not calculated. Row 9 takes the
                            // raw value, while the rest are converted to text.
                            sprHouseProperty_Sheet1.Cells[9, checked(CountRowProperty + 1)].Value = objProperty.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.AnnualOfPropOwned);
                            sprHouseProperty_Sheet1.Cells[15, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[16, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[17, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[18, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[19, checked(CountRowProperty + 1)].Text = Conversions.ToString(objProperty.Rentdetails.IncomeOfHP);
                            var objInterest = objProperty.Rentdetails.Section24B;
                            if (!(Information.IsNothing(objInterest) || Information.IsNothing(objInterest.Section24BDtls)))
                            {
                                foreach (BriteRex.API21.ITR2_26MainJson.ITRJson.Section24BJSon.Section24BDtlsJson objSection24B in objInterest.Section24BDtls)
                                {
                                    // Loan rows are appended across properties with the same
                                    // spare-row growth rule as the other side grids.
                                    // CountRowInterest is an int rather than a short, so its
                                    // checked increment overflows only at the int limit.
                                    if (CountRowInterest >= checked(sprHPInterest_Sheet1.RowCount - 1))
                                    {
                                        int rowCount7 = sprHPInterest_Sheet1.RowCount;
                                        sprHPInterest_Sheet1.RowCount = checked(rowCount7 + 1);
                                    }

                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 0].Text = Conversions.ToString(checked(CountRowProperty + 1));
                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 1].Value = objSection24B.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 2].Text = objSection24B.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 3].Text = objSection24B.LoanAccNoOfBankOrInstnRefNo;
                                    // The loan date is reformatted to day/month/year only when it
                                    // parses as a date. Otherwise column 4 keeps its earlier
                                    // content.
                                    if (Information.IsDate(objSection24B.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[CountRowInterest, 4].Text = Strings.Format(Conversions.ToDate(objSection24B.DateofLoan), "dd/MM/yyyy");
                                    }

                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 5].Text = Conversions.ToString(objSection24B.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 6].Text = Conversions.ToString(objSection24B.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[CountRowInterest, 7].Text = Conversions.ToString(objSection24B.InterestUs24B);
                                    CountRowInterest = checked(CountRowInterest + 1);
                                }

                                // The interest grid's change handler is called directly, with null
                                // sender and arguments, once for each property that has a loan
                                // list. It runs after that property's loan rows are written, so
                                // the handler sees them.
                                sprHPInterest_Change(RuntimeHelpers.GetObjectValue(null), null);
                            }
                        }

                        CountRowProperty = checked((short)(CountRowProperty + 1));
                    }
                }

                // The pass-through income and the total chargeable under house property are copied
                // from the JSON totals, not summed from the property columns.
                txtHPPassInc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            // This call always runs, even when ScheduleHP is null. It passes a new SpreadView over
            // sprHouseProperty and a ChangeEventArgs for row 0, column 1, so the handler behaves
            // as if that cell had just been edited. The sender is a fresh object rather than the
            // grid.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
