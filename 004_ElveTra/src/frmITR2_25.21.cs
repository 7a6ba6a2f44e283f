/*
 * Loads a deserialized ITR2 return object into this form: the verification fields, the tax return
 * preparer, Schedule S (salary) and Schedule HP (house property). One method walks the object from
 * top to bottom. It writes single values into text boxes and repeated entries into spread sheets,
 * adding rows as it goes. Child grids and the dtSal_89A table link each entry back to its parent
 * by writing a 1-based employer row number or property number into a column. The method ends by
 * calling the house property sheet's change handler, whether or not Schedule HP was present.
 */
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// objJSon is passed by ref but never reassigned. ITR.ITR2.Verification and its Declaration
        /// are read without null checks, so they must be present for the import to get past its
        /// first lines.
        /// </summary>
        private void ImportSchedule_Var_TRP_S_HP(ref ITR2_25MainJson objJSon)
        {
            txtFullName.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerName;
            txtFatherName.Text = objJSon.ITR.ITR2.Verification.Declaration.FatherName;
            txtVerificationPAN.Text = objJSon.ITR.ITR2.Verification.Declaration.AssesseeVerPAN;

            // The date is written only when Information.IsDate accepts it, and it is reformatted
            // as dd/MM/yyyy. Otherwise mskFormDate keeps whatever text it already had.
            if (Information.IsDate(objJSon.ITR.ITR2.Verification.Date))
            {
                mskFormDate.Text = Conversions.ToDate(objJSon.ITR.ITR2.Verification.Date).ToString("dd/MM/yyyy");
            }

            txtVerPlace.Text = objJSon.ITR.ITR2.Verification.Place;

            string strCapacity = objJSon.ITR.ITR2.Verification.Capacity;

            // Capacity codes S, R and K select combo entries 0, 1 and 2. The last argument to
            // CompareString is false, so the match is case-sensitive and "s" selects nothing. Any
            // other value leaves the current selection unchanged.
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

            // The whole preparer block is skipped when TaxReturnPreparer is absent, so the three
            // preparer text boxes keep their previous contents.
            if (Information.IsNothing(objJSon.ITR.ITR2.TaxReturnPreparer) == false)
            {
                txtTRPIDNo.Text = objJSon.ITR.ITR2.TaxReturnPreparer.IdentificationNoOfTRP;
                txtTRPName.Text = objJSon.ITR.ITR2.TaxReturnPreparer.NameOfTRP;
                txtTRPAmount.Text = Conversions.ToString(objJSon.ITR.ITR2.TaxReturnPreparer.ReImbFrmGov);
            }


            //ImportSchedule_S
            short lRow = 0;
            // Both ScheduleS and its Salaries list must exist. If either is missing, the whole
            // salary import is skipped, including the allowance grid and the schedule totals
            // below, because they sit inside this block.
            if ((!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS) == true) && (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.Salaries) == true))
            {
                // lBenProw is reused as the next free row index for each salary detail grid and
                // then for the allowance grid. Each grid sets its own starting value before use.
                short lBenProw;

                foreach (var jSon_Sal1 in objJSon.ITR.ITR2.ScheduleS.Salaries)
                {
                    // Adds a row only when lRow is past the last existing row. For example, with
                    // RowCount 3 and lRow 3, RowCount becomes 4 and row 3 is written. Cells are
                    // addressed by fixed column index, not in column order.
                    if (lRow > sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    sprSalary_Sheet1.Cells[lRow, 0].Text = jSon_Sal1.NameOfEmployer;
                    sprSalary_Sheet1.Cells[lRow, 13].Value = clsITRItems.EmployerCategory(jSon_Sal1.NatureOfEmployment);
                    sprSalary_Sheet1.Cells[lRow, 1].Value = jSon_Sal1.TANofEmployer;
                    // AddressDetail is dereferenced without a check, so every salary entry must
                    // carry one.
                    sprSalary_Sheet1.Cells[lRow, 14].Text = jSon_Sal1.AddressDetail.AddrDetail;
                    sprSalary_Sheet1.Cells[lRow, 15].Text = jSon_Sal1.AddressDetail.CityOrTownOrDistrict;
                    sprSalary_Sheet1.Cells[lRow, 16].Text = TPITRMod1.DecodeState(jSon_Sal1.AddressDetail.StateCode);
                    // Column 17 holds either code. The pin code is written first and then
                    // overwritten by ZipCode whenever ZipCode is not null.
                    sprSalary_Sheet1.Cells[lRow, 17].Text = Conversions.ToString(jSon_Sal1.AddressDetail.PinCode);
                    if (Information.IsNothing(jSon_Sal1.AddressDetail.ZipCode) == false)
                    {
                        sprSalary_Sheet1.Cells[lRow, 17].Text = jSon_Sal1.AddressDetail.ZipCode;
                    }
                    sprSalary_Sheet1.Cells[lRow, 12].Text = Conversions.ToString(jSon_Sal1.Salarys.GrossSalary);
                    sprSalary_Sheet1.Cells[lRow, 2].Text = Conversions.ToString(jSon_Sal1.Salarys.Salary);
                    sprSalary_Sheet1.Cells[lRow, 8].Text = Conversions.ToString(jSon_Sal1.Salarys.IncomeNotified89A);
                    sprSalary_Sheet1.Cells[lRow, 10].Text = Conversions.ToString(jSon_Sal1.Salarys.IncomeNotifiedOther89A);

                    if (Information.IsNothing(jSon_Sal1.Salarys.IncomeNotified89AType) == false)
                    {
                        // Each 89A entry becomes a row in dtSal_89A and is not placed in a grid.
                        // The row is stamped with the assessee number and AY from TPITRMod1, and
                        // column 8's Tag serves as its description. Col1 is the 1-based salary
                        // row, so the entries of employer 2 carry 2.
                        foreach (var jSon_Sal2 in jSon_Sal1.Salarys.IncomeNotified89AType)
                        {
                            DataRow dr;
                            dr = dtSal_89A.NewRow();

                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSalary_Sheet1.Columns[8].Tag;
                            dr["Col1"] = lRow + 1;
                            dr["Col2"] = clsITRItems.Get89ACountry(jSon_Sal2.NOT89ACountrycode);
                            dr["Col3"] = jSon_Sal2.NOT89AAmount;
                            dtSal_89A.Rows.Add(dr);


                        }
                    }

                    lBenProw = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (Information.IsNothing(jSon_Sal1.Salarys.NatureOfSalary) == false)
                    {
                        // Appends after the rows sprsal171 already reports as non-empty, so detail
                        // rows from earlier employers in this loop are kept. OthersIncDtls is
                        // iterated without its own null check.
                        lBenProw = (short)sprsal171_Sheet1.NonEmptyRowCount;
                        foreach (var jSON_SAl_OT2 in jSon_Sal1.Salarys.NatureOfSalary.OthersIncDtls)
                        {

                            // The detail grids grow when the index reaches RowCount - 1, not
                            // RowCount. With RowCount 5 and index 4, RowCount becomes 6 and row 4
                            // is written, which leaves one empty row at the end.
                            if (lBenProw >= sprsal171_Sheet1.RowCount - 1)
                                sprsal171_Sheet1.RowCount += 1;
                            // Column 0 links the detail row to its employer by the 1-based salary
                            // row number.
                            sprsal171_Sheet1.Cells[lBenProw, 0].Value = lRow + 1;
                            sprsal171_Sheet1.Cells[lBenProw, 1].Value = jSON_SAl_OT2.NatureDesc;
                            sprsal171_Sheet1.Cells[lBenProw, 3].Text = jSON_SAl_OT2.OthNatOfInc;
                            sprsal171_Sheet1.Cells[lBenProw, 2].Value = jSON_SAl_OT2.OthAmount;

                            lBenProw = (short)(lBenProw + 1);
                        }
                    }

                    sprSalary_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(jSon_Sal1.Salarys.ValueOfPerquisites);
                    // Perquisite details go to sprSal172. Like the grid above, it appends after
                    // that sheet's current non-empty rows.
                    lBenProw = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (Information.IsNothing(jSon_Sal1.Salarys.NatureOfPerquisites) == false)
                    {
                        foreach (var jSON_SAl_WP2 in jSon_Sal1.Salarys.NatureOfPerquisites.OthersIncDtls)
                        {
                            if (lBenProw >= sprSal172_Sheet1.RowCount - 1)
                                sprSal172_Sheet1.RowCount += 1;
                            sprSal172_Sheet1.Cells[lBenProw, 0].Value = lRow + 1;
                            sprSal172_Sheet1.Cells[lBenProw, 1].Value = jSON_SAl_WP2.NatureDesc;
                            sprSal172_Sheet1.Cells[lBenProw, 3].Text = jSON_SAl_WP2.OthNatOfInc;
                            sprSal172_Sheet1.Cells[lBenProw, 2].Value = jSON_SAl_WP2.OthAmount;

                            lBenProw = (short)(lBenProw + 1);
                        }
                    }

                    sprSalary_Sheet1.Cells[lRow, 6].Text = Conversions.ToString(jSon_Sal1.Salarys.ProfitsinLieuOfSalary);
                    lBenProw = (short)sprSal173_Sheet1.NonEmptyRowCount;
                    // Unlike the two grids above, this one also checks OthersIncDtls for null
                    // before iterating.
                    if ((Information.IsNothing(jSon_Sal1.Salarys.NatureOfProfitInLieuOfSalary) == false) && (!Information.IsNothing(jSon_Sal1.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls) == true))
                    {
                        foreach (var jSON_SAl_WP in jSon_Sal1.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                        {
                            if (lBenProw >= sprSal173_Sheet1.RowCount - 1)
                                sprSal173_Sheet1.RowCount += 1;
                            sprSal173_Sheet1.Cells[lBenProw, 0].Value = lRow + 1;
                            sprSal173_Sheet1.Cells[lBenProw, 1].Value = jSON_SAl_WP.NatureDesc;
                            sprSal173_Sheet1.Cells[lBenProw, 3].Text = jSON_SAl_WP.OthNatOfInc;
                            sprSal173_Sheet1.Cells[lBenProw, 2].Value = jSON_SAl_WP.OthAmount;

                            lBenProw = (short)(lBenProw + 1);
                        }
                    }

                    // lRow advances only after all detail grids for this employer are written,
                    // because they use lRow + 1 as the link value.
                    lRow = (short)(lRow + 1);
                }

                // The allowance grid starts at row 0, not after existing content. Repeated imports
                // therefore overwrite these rows instead of appending. AllwncExemptUs10Dtls itself
                // is iterated without a null check.
                lBenProw = 0;
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10) == false)
                {
                    foreach (var jSON_SAlPaid in objJSon.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (lBenProw >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        // The amount goes to column 1 and the free-text nature to column 2, with
                        // the description in column 0.
                        sprOtherAllowanceDetails_Sheet1.Cells[lBenProw, 0].Value = jSON_SAlPaid.SalNatureDesc;
                        sprOtherAllowanceDetails_Sheet1.Cells[lBenProw, 2].Text = jSON_SAlPaid.SalOthNatOfInc;
                        sprOtherAllowanceDetails_Sheet1.Cells[lBenProw, 1].Text = Conversions.ToString(jSON_SAlPaid.SalOthAmount);
                        lBenProw = (short)(lBenProw + 1);
                    }
                }

                // The schedule totals are copied exactly as they appear in the return object.
                // Nothing in this method recomputes them from the grid rows.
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


            //ImportSchedule_HP

            if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP) == false)
            {
                // HPPropDtls_Cnt selects the property column. The other three counters are row
                // indexes in child grids that every property shares, so they keep counting across
                // properties. For example, two co-owners on property 1 and one on property 2 fill
                // rows 0, 1 and 2.
                short HPPropDtls_Cnt = 0;
                short CoOwner_Cnt = 0;
                short Tenant_Cnt = 0;
                int HPLoan_Cnt = 0;

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleHP.PropertyDetails) == false)
                {
                    foreach (var jSON_HP_P in objJSon.ITR.ITR2.ScheduleHP.PropertyDetails)
                    {
                        // Properties are laid out as columns starting at column 1, so property k
                        // (0-based) goes in column k + 1. When that column would reach
                        // ColumnCount, HPAdvanceNext is called first. For example, with
                        // ColumnCount 3 and two properties already written, the third property
                        // triggers the call before it writes to column 3.
                        if (HPPropDtls_Cnt >= (sprHouseProperty_Sheet1.ColumnCount - 1))
                        {
                            HPAdvanceNext();
                        }
                        sprHouseProperty_Sheet1.Cells[0, HPPropDtls_Cnt + 1].Text = jSON_HP_P.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, HPPropDtls_Cnt + 1].Text = jSON_HP_P.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, HPPropDtls_Cnt + 1].Text = TPITRMod1.DecodeState(jSON_HP_P.AddressDetailWithZipCode.StateCode);
                        // Here, unlike the salary grid, country (row 20) and zip code (row 21)
                        // have their own rows, separate from state and pin.
                        sprHouseProperty_Sheet1.Cells[20, HPPropDtls_Cnt + 1].Text = TPITRMod1.GetCountryName(jSON_HP_P.AddressDetailWithZipCode.CountryCode);
                        sprHouseProperty_Sheet1.Cells[3, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[21, HPPropDtls_Cnt + 1].Text = jSON_HP_P.AddressDetailWithZipCode.ZipCode;
                        sprHouseProperty_Sheet1.Cells[22, HPPropDtls_Cnt + 1].Value = jSON_HP_P.PropertyOwner;
                        sprHouseProperty_Sheet1.Cells[23, HPPropDtls_Cnt + 1].Value = jSON_HP_P.PropertyOwnerOther;

                        // The flag is converted to text and compared case-sensitively with "YES".
                        // Any other value, including an empty or missing one, stores false.
                        if (Operators.CompareString(Conversions.ToString(jSON_HP_P.PropCoOwnedFlg), "YES", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[4, HPPropDtls_Cnt + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, HPPropDtls_Cnt + 1].Value = false;
                        }

                        // Conversion.Val reads the leading numeric part of the share, and the
                        // result is divided by 100 to store a fraction. "50" becomes 0.5, and a
                        // non-numeric value becomes 0.
                        sprHouseProperty_Sheet1.Cells[5, HPPropDtls_Cnt + 1].Value = Conversion.Val(jSON_HP_P.AsseseeShareProperty) / 100.0;

                        if (Information.IsNothing(jSON_HP_P.CoOwners) == false)
                        {
                            foreach (var jSON_HPCo in jSON_HP_P.CoOwners)
                            {

                                if (CoOwner_Cnt >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                // Column 0 ties each co-owner to its property by the 1-based
                                // property number, as shown in the property columns.
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwner_Cnt, 0].Text = Conversions.ToString(HPPropDtls_Cnt + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwner_Cnt, 1].Text = jSON_HPCo.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwner_Cnt, 2].Text = jSON_HPCo.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwner_Cnt, 3].Text = jSON_HPCo.Aadhaar_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwner_Cnt, 4].Text = Conversions.ToString(jSON_HPCo.PercentShareProperty);
                                CoOwner_Cnt = (short)(CoOwner_Cnt + 1);
                            }
                        }

                        // Codes L, S and D map to display labels. Any other code leaves row 6 of
                        // this column unchanged.
                        if (Operators.CompareString(Conversions.ToString(jSON_HP_P.ifLetOut), "L", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, HPPropDtls_Cnt + 1].Text = "Let Out";
                        }
                        else if (Operators.CompareString(Conversions.ToString(jSON_HP_P.ifLetOut), "S", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, HPPropDtls_Cnt + 1].Text = "Self-Occupied";
                        }
                        else if (Operators.CompareString(Conversions.ToString(jSON_HP_P.ifLetOut), "D", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, HPPropDtls_Cnt + 1].Text = "Deemed let out";
                        }

                        if (Information.IsNothing(jSON_HP_P.TenantDetails) == false)
                        {
                            foreach (var jSON_HPTe in jSON_HP_P.TenantDetails)
                            {
                                if (Tenant_Cnt >= sprTenantDetails_Sheet1.RowCount - 1)
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                // Tenants are linked to their property in column 0 the same way
                                // co-owners are.
                                sprTenantDetails_Sheet1.Cells[Tenant_Cnt, 0].Text = Conversions.ToString(HPPropDtls_Cnt + 1);
                                sprTenantDetails_Sheet1.Cells[Tenant_Cnt, 1].Text = jSON_HPTe.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant_Cnt, 2].Text = jSON_HPTe.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant_Cnt, 3].Text = jSON_HPTe.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant_Cnt, 4].Text = jSON_HPTe.PANTANofTenant;
                                Tenant_Cnt = (short)(Tenant_Cnt + 1);
                            }
                        }


                        // Without Rentdetails, rows 9 to 19 of this property column are left as
                        // they were, and no loan rows are read for the property.
                        if (Information.IsNothing(jSON_HP_P.Rentdetails) == false)
                        {
                            sprHouseProperty_Sheet1.Cells[9, HPPropDtls_Cnt + 1].Value = jSON_HP_P.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.AnnualOfPropOwned);
                            sprHouseProperty_Sheet1.Cells[15, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[16, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[17, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[18, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[19, HPPropDtls_Cnt + 1].Text = Conversions.ToString(jSON_HP_P.Rentdetails.IncomeOfHP);

                            if ((Information.IsNothing(jSON_HP_P.Rentdetails.Section24B) == false) && (!Information.IsNothing(jSON_HP_P.Rentdetails.Section24B.Section24BDtls) == true))
                            {
                                foreach (var jSON_HPL in jSON_HP_P.Rentdetails.Section24B.Section24BDtls)
                                {
                                    // The loan counter is an int, unlike the other short counters.
                                    // Its rows also grow while the index reaches RowCount - 1,
                                    // which keeps one spare row.
                                    if (HPLoan_Cnt >= sprHPInterest_Sheet1.RowCount - 1)
                                        sprHPInterest_Sheet1.RowCount += 1;
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 0].Text = Conversions.ToString(HPPropDtls_Cnt + 1);
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 1].Value = jSON_HPL.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 2].Text = jSON_HPL.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 3].Text = jSON_HPL.LoanAccNoOfBankOrInstnRefNo;

                                    // A loan date that Information.IsDate rejects leaves column 4
                                    // of that row untouched.
                                    if (Information.IsDate(jSON_HPL.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 4].Text = Conversions.ToDate(jSON_HPL.DateofLoan).ToString("dd/MM/yyyy");
                                    }

                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 5].Text = Conversions.ToString(jSON_HPL.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 6].Text = Conversions.ToString(jSON_HPL.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[HPLoan_Cnt, 7].Text = Conversions.ToString(jSON_HPL.InterestUs24B);
                                    HPLoan_Cnt = HPLoan_Cnt + 1;
                                }
                                // Runs once per property, after all of that property's loans are
                                // written, and passes null sender and event arguments. The handler
                                // must therefore work without relying on either argument.
                                sprHPInterest_Change(null, null);
                            }
                        }
                        // The property counter advances only after the co-owner, tenant and loan
                        // rows are written, because those rows link to HPPropDtls_Cnt + 1.
                        HPPropDtls_Cnt = (short)(HPPropDtls_Cnt + 1);
                    }

                }
                // Like the salary totals, these Schedule HP totals are taken directly from the
                // return object.
                txtHPPassInc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            // Runs even when Schedule HP is absent. It builds a ChangeEventArgs for row 0, column
            // 1 on a new SpreadView of sprHouseProperty and passes a fresh object as the sender.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
