/*
 * Copies the salary and house-property schedules of a parsed ITR3 JSON object into this form's
 * spreadsheet sheets, one data table and several text boxes. ImportScheduleS writes one
 * salary-sheet row per employer. It then appends that employer's 89A, nature-of-salary, perquisite
 * and profit-in-lieu entries to side sheets or the table, each tagged with the employer's 1-based
 * number. ImportScheduleHP lays properties out as columns starting at column 1 and appends
 * co-owner, tenant and section 24B loan rows tagged with the property's 1-based number. Both
 * methods grow sheets as entries arrive, copy the schedule totals as given in the JSON, and only
 * read from the object they receive by ref.
 */
using System.ComponentModel;
using System.Data;
 
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using ElvaTec;
using Newtonsoft.Json;
using Newtonsoft.Json.Bson;
using mshtml;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Does nothing unless both ScheduleS and its Salaries list are present. j is both the
        /// salary-sheet row and the employer index, so row j always describes the employer whose
        /// details are being appended elsewhere.
        /// </summary>
        private void ImportScheduleS(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Salaries
            if (!Information.IsNothing(ITR3.ScheduleS) && !Information.IsNothing(ITR3.ScheduleS.Salaries))
            {
                short j = 0;
                short jj;
                foreach (var SalDtls in ITR3.ScheduleS.Salaries)
                {
                    // Adds exactly one row when j has just passed the last row index. For example,
                    // with RowCount 3 and j = 3 the sheet grows to 4 rows before row 3 is written.
                    if (j > sprSalary_Sheet1.RowCount - 1)
                        sprSalary_Sheet1.RowCount += 1;
                    sprSalary_Sheet1.Cells[(int)j, 0].Text = SalDtls.NameOfEmployer;
                    sprSalary_Sheet1.Cells[(int)j, 13].Value = clsITRItems.EmployerCategory(SalDtls.NatureOfEmployment); // Employer Category
                    sprSalary_Sheet1.Cells[(int)j, 1].Value = SalDtls.TANofEmployer;
                    sprSalary_Sheet1.Cells[(int)j, 14].Text = SalDtls.AddressDetail.AddrDetail;
                    sprSalary_Sheet1.Cells[(int)j, 15].Text = SalDtls.AddressDetail.CityOrTownOrDistrict;
                    sprSalary_Sheet1.Cells[(int)j, 16].Text = TPITRMod1.DecodeState(SalDtls.AddressDetail.StateCode);
                    // Column 17 first receives the pin code and is then overwritten by ZipCode
                    // whenever ZipCode is present, so a zip code takes precedence.
                    sprSalary_Sheet1.Cells[(int)j, 17].Text = Conversions.ToString(SalDtls.AddressDetail.PinCode);
                    if (!Information.IsNothing(SalDtls.AddressDetail.ZipCode))
                        sprSalary_Sheet1.Cells[(int)j, 17].Text = SalDtls.AddressDetail.ZipCode;
                    sprSalary_Sheet1.Cells[(int)j, 12].Text = Conversions.ToString(SalDtls.Salarys.GrossSalary);
                    sprSalary_Sheet1.Cells[(int)j,  2].Text = Conversions.ToString(SalDtls.Salarys.Salary);
                    sprSalary_Sheet1.Cells[(int)j, 8].Text = Conversions.ToString(SalDtls.Salarys.IncomeNotified89A);
                    sprSalary_Sheet1.Cells[(int)j, 10].Text = Conversions.ToString(SalDtls.Salarys.IncomeNotifiedOther89A);
                    sprSalary_Sheet1.Cells[(int)j, 11].Text = Conversions.ToString(SalDtls.Salarys.IncomeNotifiedPrYr89A);

                    // Each 89A entry becomes one row of dtSal_89A. Col1 holds the employer number
                    // j + 1, which links the row back to its salary-sheet row. The description
                    // comes from the Tag of salary-sheet column 8. The table is not cleared here,
                    // so any rows already in it stay.
                    if (!Information.IsNothing(SalDtls.Salarys.IncomeNotified89AType))
                    {
                        foreach (var _89ADtls in SalDtls.Salarys.IncomeNotified89AType)
                        {
                            DataRow dRow = dtSal_89A.NewRow();
                            dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dRow["AY"] = TPITRMod1.strAY;
                            dRow["Description"] = RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Columns[8].Tag);
                            dRow["Col1"] = j + 1;
                            dRow["Col2"] = clsITRItems.Get89ACountry(_89ADtls.NOT89ACountrycode);
                            dRow["Col3"] = _89ADtls.NOT89AAmount;
                            dtSal_89A.Rows.Add(dRow);
                        }
                    }

                    jj = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (!Information.IsNothing(SalDtls.Salarys.NatureOfSalary))
                    {
                        // Appending starts after the rows that already hold data, so details from
                        // earlier employers are kept below one another. For example, if the first
                        // employer has two entries they fill rows 0 and 1 with column 0 = 1, and
                        // the second employer's entries start at row 2 with column 0 = 2.
                        jj = (short)sprsal171_Sheet1.NonEmptyRowCount;
                        foreach (var NatureOfSal in SalDtls.Salarys.NatureOfSalary.OthersIncDtls)
                        {
                            // Grows the sheet when jj reaches the last row, which keeps at least
                            // one row beyond the one being written. For example, with RowCount 5
                            // and jj = 4 the sheet becomes 6 rows. This is a different rule from
                            // the salary sheet above, which grows only when its index goes past
                            // the last row.
                            if (jj >= sprsal171_Sheet1.RowCount - 1)
                                sprsal171_Sheet1.RowCount += 1;
                            // Column 0 carries the 1-based employer number, which ties each detail
                            // row to its salary-sheet row.
                            sprsal171_Sheet1.Cells[(int)jj, 0].Value = j + 1;
                            sprsal171_Sheet1.Cells[(int)jj, 1].Value = NatureOfSal.NatureDesc;
                            sprsal171_Sheet1.Cells[(int)jj, 3].Text = NatureOfSal.OthNatOfInc;
                            sprsal171_Sheet1.Cells[(int)jj, 2].Value = NatureOfSal.OthAmount;
                            jj += 1;
                        }
                    }
                    sprSalary_Sheet1.Cells[(int)j, 4].Text = Conversions.ToString(SalDtls.Salarys.ValueOfPerquisites);
                    // Perquisite details follow the same append-after-filled-rows pattern, on
                    // sprSal172.
                    jj = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (!Information.IsNothing(SalDtls.Salarys.NatureOfPerquisites))
                    {
                        foreach (var NatureOfPeq in SalDtls.Salarys.NatureOfPerquisites.OthersIncDtls)
                        {
                            if (jj >= sprSal172_Sheet1.RowCount - 1)
                                sprSal172_Sheet1.RowCount += 1;
                            sprSal172_Sheet1.Cells[(int)jj, 0].Value = j + 1;
                            sprSal172_Sheet1.Cells[(int)jj, 1].Value = NatureOfPeq.NatureDesc;
                            sprSal172_Sheet1.Cells[(int)jj, 3].Text = NatureOfPeq.OthNatOfInc;
                            sprSal172_Sheet1.Cells[(int)jj, 2].Value = NatureOfPeq.OthAmount;
                            jj += 1;
                        }
                    }
                    sprSalary_Sheet1.Cells[(int)j, 6].Text = Conversions.ToString(SalDtls.Salarys.ProfitsinLieuOfSalary);
                    jj = (short)sprSal173_Sheet1.NonEmptyRowCount;
                    // Here both the nature object and its OthersIncDtls list are checked before
                    // the loop.
                    if (!Information.IsNothing(SalDtls.Salarys.NatureOfProfitInLieuOfSalary) && !Information.IsNothing(SalDtls.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls))
                    {
                        foreach (var NatureOfPrft in SalDtls.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                        {
                            if (jj >= sprSal173_Sheet1.RowCount - 1)
                                sprSal173_Sheet1.RowCount += 1;
                            sprSal173_Sheet1.Cells[(int)jj, 0].Value = j + 1;
                            sprSal173_Sheet1.Cells[(int)jj, 1].Value = NatureOfPrft.NatureDesc;
                            sprSal173_Sheet1.Cells[(int)jj, 3].Text = NatureOfPrft.OthNatOfInc;
                            sprSal173_Sheet1.Cells[(int)jj, 2].Value = NatureOfPrft.OthAmount;
                            jj += 1;
                        }
                    }
                    // j advances only after all of this employer's child rows are written, so
                    // every child row carries this employer's number.
                    j += 1;
                }

                // Resetting jj to 0 makes the exempt-allowance rows overwrite the allowance sheet
                // from its top row instead of appending after filled rows as the detail sheets do.
                jj = 0;
                if (!Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10) && !Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls))
                {
                    foreach (var AllwncExemptUs10 in ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (jj >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)jj, 0].Value = AllwncExemptUs10.SalNatureDesc;
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)jj, 2].Text = AllwncExemptUs10.SalOthNatOfInc;
                        // The amount goes to column 1 and the other-nature text to column 2, so
                        // the column order differs from the order of the JSON fields.
                        sprOtherAllowanceDetails_Sheet1.Cells[(int)jj, 1].Text = Conversions.ToString(AllwncExemptUs10.SalOthAmount);
                        jj += 1;
                    }
                }
                // The totals are copied as reported in the JSON and are not recomputed from the
                // rows filled above.
                txtTotalGrossSalary.Text =  Conversions.ToString(ITR3.ScheduleS.TotalGrossSalary);
                txtTotalOtherAllowance.Text = Conversions.ToString(ITR3.ScheduleS.AllwncExtentExemptUs10);
                txtNetSalary.Text = Conversions.ToString(ITR3.ScheduleS.NetSalary);
                txtDeductionUS16.Text =Conversions.ToString(ITR3.ScheduleS.DeductionUS16);
                txtSal16ia.Text =Conversions.ToString(ITR3.ScheduleS.DeductionUnderSection16ia);
                txtSal16ii.Text = Conversions.ToString(ITR3.ScheduleS.EntertainmntalwncUs16ii);
                txtSal16iii.Text = Conversions.ToString(ITR3.ScheduleS.ProfessionalTaxUs16iii);
                txtSalaryIncome.Text = Conversions.ToString(ITR3.ScheduleS.TotIncUnderHeadSalaries);
                txtIncreliefus89A.Text = Conversions.ToString(ITR3.ScheduleS.Increliefus89A);
            }
        }

        /// <summary>
        /// j is the property index, and property j goes to column j + 1. jj, jjj and jjjj are the
        /// next rows in the co-owner, tenant and loan-interest sheets. All four counters start at
        /// 0, so those sheets are written from the top for each import. The final change-handler
        /// call runs even when ScheduleHP is absent.
        /// </summary>
        private void ImportScheduleHP(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short j = 0;
            short jj = 0;
            short jjj= 0;
            int jjjj = 0;
            // House Property
            if (!Information.IsNothing(ITR3.ScheduleHP))
            {
                if (!Information.IsNothing(ITR3.ScheduleHP.PropertyDetails))
                {
                    foreach (var hpDtls in ITR3.ScheduleHP.PropertyDetails)
                    {
                        // Column j + 1 has to exist before the write. When j reaches ColumnCount -
                        // 1, HPAdvanceNext is called first. For example, with ColumnCount 3,
                        // properties 0 and 1 fill columns 1 and 2, and at j = 2 HPAdvanceNext
                        // runs.
                        if (j >= sprHouseProperty_Sheet1.ColumnCount - 1)
                            HPAdvanceNext();
                        sprHouseProperty_Sheet1.Cells[0, j + 1].Text = hpDtls.AddressDetailWithZipCode.AddrDetail; // Address of property
                        sprHouseProperty_Sheet1.Cells[1, j + 1].Text = hpDtls.AddressDetailWithZipCode.CityOrTownOrDistrict; // Town / City / District
                        sprHouseProperty_Sheet1.Cells[2, j + 1].Text = TPITRMod1.DecodeState(hpDtls.AddressDetailWithZipCode.StateCode); // State
                        // Rows 20 to 22 hold country, zip code and owner, so they sit outside the
                        // 0 to 19 order used for the other fields.
                        sprHouseProperty_Sheet1.Cells[20, j + 1].Text = TPITRMod1.GetCountryName(hpDtls.AddressDetailWithZipCode.CountryCode);
                        sprHouseProperty_Sheet1.Cells[3, j + 1].Text = Conversions.ToString(hpDtls.AddressDetailWithZipCode.PinCode); // Pin Code
                        sprHouseProperty_Sheet1.Cells[21, j + 1].Text = hpDtls.AddressDetailWithZipCode.ZipCode;
                            sprHouseProperty_Sheet1.Cells[22, j + 1].Value = hpDtls.PropertyOwner;

                        // The ordinal comparison is case-sensitive, so only the exact text "YES"
                        // ticks the co-owned cell. "Yes" or a null flag gives false.
                        if (string.CompareOrdinal(hpDtls.PropCoOwnedFlg, "YES") == 0)
                            sprHouseProperty_Sheet1.Cells[4, j + 1].Value = true;
                        else
                            sprHouseProperty_Sheet1.Cells[4, j + 1].Value = false;
                        // The share arrives as a percentage and is stored as a fraction. For
                        // example, "50" becomes 0.5. Conversion.Val reads only the leading numeric
                        // part, so text with no leading number gives 0.
                        sprHouseProperty_Sheet1.Cells[5, j + 1].Value = Conversion.Val(hpDtls.AsseseeShareProperty) / 100d; // Assessee share in Property
                        if (!Information.IsNothing(hpDtls.CoOwners))
                        {

                            foreach (var coOwner in hpDtls.CoOwners)
                            {
                                if (jj >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                // Column 0 stores the 1-based property number, which links each
                                // co-owner row to its property column.
                                sprITR2CoOwnerProp_Sheet1.Cells[(int)jj, 0].Text = Conversions.ToString(j + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[(int)jj, 1].Text = coOwner.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[(int)jj, 2].Text = coOwner.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[(int)jj, 3].Text = coOwner.Aadhaar_CoOwner;
                                // The co-owner percentage is also divided by 100 but written as
                                // text. For example, 25 becomes "0.25".
                                sprITR2CoOwnerProp_Sheet1.Cells[(int)jj, 4].Text = Conversions.ToString(coOwner.PercentShareProperty / 100d);
                                jj += 1;
                            }
                        }
                        // Any ifLetOut value other than L, S or D leaves row 6 of this column
                        // unchanged.
                        if (string.CompareOrdinal(hpDtls.ifLetOut, "L") == 0)
                            sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Let Out";// ''IfLetOut-''L'' - Property is Let Out''S'' - Property is Self-occupied and ''D'' - Property is deemed to be let out 
                        else if (string.CompareOrdinal(hpDtls.ifLetOut, "S") == 0)
                            sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Self Occupied";
                        else if (string.CompareOrdinal(hpDtls.ifLetOut, "D") == 0)
                            sprHouseProperty_Sheet1.Cells[6, j + 1].Text = "Deemed let out";
                        // Tenant rows from all properties run on in one sequence, each tagged with
                        // its property number in column 0.
                        if (!Information.IsNothing(hpDtls.TenantDetails))
                        {
                            foreach (var tenant in hpDtls.TenantDetails)
                            {
                                if (jjj >= sprTenantDetails_Sheet1.RowCount - 1)
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                sprTenantDetails_Sheet1.Cells[(int)jjj, 0].Text = Conversions.ToString(j + 1);
                                sprTenantDetails_Sheet1.Cells[(int)jjj, 1].Text = tenant.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[(int)jjj, 2].Text = tenant.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[(int)jjj, 3].Text = tenant.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[(int)jjj, 4].Text = tenant.PANTANofTenant;
                                jjj += 1;
                            }
                        }

                        if (!Information.IsNothing(hpDtls.Rentdetails))
                        {
                                       // Rent figures fill rows 9 to 19 of the property's column.
                                       // Only the annual letable value is set through Value; the
                                       // others are set as text.
                                       sprHouseProperty_Sheet1.Cells[9, j + 1].Value = hpDtls.Rentdetails.AnnualLetableValue;
                                       sprHouseProperty_Sheet1.Cells[10, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.RentNotRealized);
                                       sprHouseProperty_Sheet1.Cells[11, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.LocalTaxes);
                                       sprHouseProperty_Sheet1.Cells[12, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.TotalUnrealizedAndTax);
                                       sprHouseProperty_Sheet1.Cells[13, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.BalanceALV);
                                       sprHouseProperty_Sheet1.Cells[14, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.AnnualOfPropOwned);
                                       sprHouseProperty_Sheet1.Cells[15, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.ThirtyPercentOfBalance);
                                       sprHouseProperty_Sheet1.Cells[16, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.IntOnBorwCap);
                                       sprHouseProperty_Sheet1.Cells[17, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.TotalDeduct);
                                       sprHouseProperty_Sheet1.Cells[18, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.ArrearsUnrealizedRentRcvd);
                                       sprHouseProperty_Sheet1.Cells[19, j + 1].Text = Conversions.ToString(hpDtls.Rentdetails.IncomeOfHP);
                                       if (!Information.IsNothing(hpDtls.Rentdetails.Section24B) && !Information.IsNothing(hpDtls.Rentdetails.Section24B.Section24BDtls))
                                       {
                                           foreach (var int24B in hpDtls.Rentdetails.Section24B.Section24BDtls)
                                           {
                                               // The same one-spare-row growth rule as the other
                                               // detail sheets applies here. jjjj runs on across
                                               // properties, so the loans of later properties
                                               // follow those of earlier ones.
                                               if (jjjj >= sprHPInterest_Sheet1.RowCount - 1)
                                                   sprHPInterest_Sheet1.RowCount += 1;
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 0].Text = Conversions.ToString(j + 1);
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 1].Value = int24B.LoanTknFrom;
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 2].Text = int24B.BankOrInstnName;
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 3].Text = int24B.LoanAccNoOfBankOrInstnRefNo;
                                               // The loan date is written only when it parses as a
                                               // date, in day/month/year order. Otherwise column 4
                                               // of that row keeps whatever it held.
                                               if (Information.IsDate(int24B.DateofLoan))
                                                   sprHPInterest_Sheet1.Cells[(int)jjjj, 4].Text = Strings.Format(Conversions.ToDate(int24B.DateofLoan), "dd/MM/yyyy");
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 5].Text = Conversions.ToString(int24B.TotalLoanAmt);
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 6].Text = Conversions.ToString(int24B.LoanOutstndngAmt);
                                               sprHPInterest_Sheet1.Cells[(int)jjjj, 7].Text = Conversions.ToString(int24B.InterestUs24B);
                                               jjjj += 1;
                                           }
                                           // Called once for each property that has 24B entries,
                                           // after all of that property's loan rows are in. Both
                                           // the sender and the event args are passed as null.
                                           sprHPInterest_Change(null, null); //calculation for Interest
                                       }
                            }


                        j += 1;

                    }
                }
                // These two totals are set whenever ScheduleHP exists, even if it has no property
                // details.
                txtHPPassInc.Text = Conversions.ToString(ITR3.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR3.ScheduleHP.TotalIncomeChargeableUnHP);
            }
            // Runs whether or not ScheduleHP was present. It raises the house-property change
            // handler with a new object as sender and event args for row 0, column 1 of a view
            // over sprHouseProperty.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, (int)1));
        }
    }
}
