using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private void ImportScheduleS(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short num = 0;
            short num2;
            if (!(Information.IsNothing(ITR3.ScheduleS) || Information.IsNothing(ITR3.ScheduleS.Salaries)))
            {
                num2 = 0;
                IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson> enumerator = default;
                try
                {
                    enumerator = ITR3.ScheduleS.Salaries.GetEnumerator();
                    while (enumerator.MoveNext())
                    {
                        ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson current = enumerator.Current;
                        if (num > sprSalary_Sheet1.RowCount - 1)
                        {
                            sprSalary_Sheet1.RowCount++;
                        }
                        sprSalary_Sheet1.Cells[num, 0].Text = current.NameOfEmployer;
                        sprSalary_Sheet1.Cells[num, 13].Value = clsITRItems.EmployerCategory(current.NatureOfEmployment);
                        sprSalary_Sheet1.Cells[num, 1].Value = current.TANofEmployer;
                        sprSalary_Sheet1.Cells[num, 14].Text = current.AddressDetail.AddrDetail;
                        sprSalary_Sheet1.Cells[num, 15].Text = current.AddressDetail.CityOrTownOrDistrict;
                        sprSalary_Sheet1.Cells[num, 16].Text = TPITRMod1.DecodeState(current.AddressDetail.StateCode);
                        sprSalary_Sheet1.Cells[num, 17].Text = Conversions.ToString(current.AddressDetail.PinCode);
                        if (!Information.IsNothing(current.AddressDetail.ZipCode))
                        {
                            sprSalary_Sheet1.Cells[num, 17].Text = current.AddressDetail.ZipCode;
                        }
                        sprSalary_Sheet1.Cells[num, 12].Text = Conversions.ToString(current.Salarys.GrossSalary);
                        sprSalary_Sheet1.Cells[num, 2].Text = Conversions.ToString(current.Salarys.Salary);
                        sprSalary_Sheet1.Cells[num, 8].Text = Conversions.ToString(current.Salarys.IncomeNotified89A);
                        sprSalary_Sheet1.Cells[num, 10].Text = Conversions.ToString(current.Salarys.IncomeNotifiedOther89A);
                        sprSalary_Sheet1.Cells[num, 11].Text = Conversions.ToString(current.Salarys.IncomeNotifiedPrYr89A);
                        if (!Information.IsNothing(current.Salarys.IncomeNotified89AType))
                        {
                            using (IEnumerator<ITR3U_24MainJson.ITRJSon.IncomeNotified89ATypeJson> enumerator2 = current.Salarys.IncomeNotified89AType.GetEnumerator())
                            {
                                while (enumerator2.MoveNext())
                                {
                                    ITR3U_24MainJson.ITRJSon.IncomeNotified89ATypeJson current2 = enumerator2.Current;
                                    DataRow dataRow = dtSal_89A.NewRow();
                                    dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dataRow["AY"] = TPITRMod1.strAY;
                                    dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Columns[8].Tag);
                                    dataRow["Col1"] = checked(num + 1);
                                    dataRow["Col2"] = clsITRItems.Get89ACountry(current2.NOT89ACountrycode);
                                    dataRow["Col3"] = current2.NOT89AAmount;
                                    dtSal_89A.Rows.Add(dataRow);
                                }
                            }
                        }
                        num2 = (short)sprSal172_Sheet1.NonEmptyRowCount;
                        if (!Information.IsNothing(current.Salarys.NatureOfSalary))
                        {
                            num2 = (short)sprsal171_Sheet1.NonEmptyRowCount;
                            using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfSalaryJson.NatureOfSalaryDtlsTypeJson> enumerator3 = current.Salarys.NatureOfSalary.OthersIncDtls.GetEnumerator())
                            {
                                while (enumerator3.MoveNext())
                                {
                                    ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfSalaryJson.NatureOfSalaryDtlsTypeJson current3 = enumerator3.Current;
                                    if (num2 >= sprsal171_Sheet1.RowCount - 1)
                                    {
                                        sprsal171_Sheet1.RowCount++;
                                    }
                                    sprsal171_Sheet1.Cells[num2, 0].Value = checked(num + 1);
                                    sprsal171_Sheet1.Cells[num2, 1].Value = current3.NatureDesc;
                                    sprsal171_Sheet1.Cells[num2, 3].Text = current3.OthNatOfInc;
                                    sprsal171_Sheet1.Cells[num2, 2].Value = current3.OthAmount;
                                    num2 = (short)(num2 + 1);
                                }
                            }
                        }
                        sprSalary_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.Salarys.ValueOfPerquisites);
                        num2 = (short)sprSal172_Sheet1.NonEmptyRowCount;
                        if (!Information.IsNothing(current.Salarys.NatureOfPerquisites))
                        {
                            using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson> enumerator4 = current.Salarys.NatureOfPerquisites.OthersIncDtls.GetEnumerator())
                            {
                                while (enumerator4.MoveNext())
                                {
                                    ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfPerquisitesJson.OthersIncDtlsJson current4 = enumerator4.Current;
                                    if (num2 >= sprSal172_Sheet1.RowCount - 1)
                                    {
                                        sprSal172_Sheet1.RowCount++;
                                    }
                                    sprSal172_Sheet1.Cells[num2, 0].Value = checked(num + 1);
                                    sprSal172_Sheet1.Cells[num2, 1].Value = current4.NatureDesc;
                                    sprSal172_Sheet1.Cells[num2, 3].Text = current4.OthNatOfInc;
                                    sprSal172_Sheet1.Cells[num2, 2].Value = current4.OthAmount;
                                    num2 = (short)(num2 + 1);
                                }
                            }
                        }
                        sprSalary_Sheet1.Cells[num, 6].Text = Conversions.ToString(current.Salarys.ProfitsinLieuOfSalary);
                        num2 = (short)sprSal173_Sheet1.NonEmptyRowCount;
                        if (!(Information.IsNothing(current.Salarys.NatureOfProfitInLieuOfSalary) || Information.IsNothing(current.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)))
                        {
                            using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.NatureOfProfitInLieuOfSalaryTypeJson> enumerator5 = current.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls.GetEnumerator())
                            {
                                while (enumerator5.MoveNext())
                                {
                                    ITR3U_24MainJson.ITRJSon.ScheduleSJson.SalariesJson.NatureOfProfitInLieuOfSalaryJson.NatureOfProfitInLieuOfSalaryTypeJson current5 = enumerator5.Current;
                                    if (num2 >= sprSal173_Sheet1.RowCount - 1)
                                    {
                                        sprSal173_Sheet1.RowCount++;
                                    }
                                    sprSal173_Sheet1.Cells[num2, 0].Value = checked(num + 1);
                                    sprSal173_Sheet1.Cells[num2, 1].Value = current5.NatureDesc;
                                    sprSal173_Sheet1.Cells[num2, 3].Text = current5.OthNatOfInc;
                                    sprSal173_Sheet1.Cells[num2, 2].Value = current5.OthAmount;
                                    num2 = (short)(num2 + 1);
                                }
                            }
                        }
                        num = (short)(num + 1);
                    }
                }
                finally
                {
                    if (enumerator != null)
                    {
                        enumerator.Dispose();
                    }
                }
                num2 = 0;
                if (!(Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10) || Information.IsNothing(ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)))
                {
                    using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsTypeJson> enumerator6 = ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls.GetEnumerator())
                    {
                        while (enumerator6.MoveNext())
                        {
                            ITR3U_24MainJson.ITRJSon.ScheduleSJson.AllwncExemptUs10Json.AllwncExemptUs10DtlsTypeJson current6 = enumerator6.Current;
                            if (num2 >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                            {
                                sprOtherAllowanceDetails_Sheet1.RowCount++;
                            }
                            sprOtherAllowanceDetails_Sheet1.Cells[num2, 0].Value = current6.SalNatureDesc;
                            sprOtherAllowanceDetails_Sheet1.Cells[num2, 2].Text = current6.SalOthNatOfInc;
                            sprOtherAllowanceDetails_Sheet1.Cells[num2, 1].Text = Conversions.ToString(current6.SalOthAmount);
                            num2 = (short)(num2 + 1);
                        }
                    }
                }
                txtTotalGrossSalary.Text = Conversions.ToString(ITR3.ScheduleS.TotalGrossSalary);
                txtTotalOtherAllowance.Text = Conversions.ToString(ITR3.ScheduleS.AllwncExtentExemptUs10);
                txtNetSalary.Text = Conversions.ToString(ITR3.ScheduleS.NetSalary);
                txtDeductionUS16.Text = Conversions.ToString(ITR3.ScheduleS.DeductionUS16);
                txtSal16ia.Text = Conversions.ToString(ITR3.ScheduleS.DeductionUnderSection16ia);
                txtSal16ii.Text = Conversions.ToString(ITR3.ScheduleS.EntertainmntalwncUs16ii);
                txtSal16iii.Text = Conversions.ToString(ITR3.ScheduleS.ProfessionalTaxUs16iii);
                txtSalaryIncome.Text = Conversions.ToString(ITR3.ScheduleS.TotIncUnderHeadSalaries);
                txtIncreliefus89A.Text = Conversions.ToString(ITR3.ScheduleS.Increliefus89A);
            }
        }

        private void ImportScheduleHP(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.ScheduleHP))
            {
                short num = 0;
                short num2 = 0;
                short num3 = 0;
                if (!Information.IsNothing(ITR3.ScheduleHP.PropertyDetails))
                {
                    using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson> enumerator = ITR3.ScheduleHP.PropertyDetails.GetEnumerator())
                    {
                        while (enumerator.MoveNext())
                        {
                            ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson current = enumerator.Current;
                            if (num >= sprHouseProperty_Sheet1.ColumnCount - 1)
                            {
                                HPAdvanceNext();
                            }
                            sprHouseProperty_Sheet1.Cells[0, checked(num + 1)].Text = current.AddressDetailWithZipCode.AddrDetail;
                            sprHouseProperty_Sheet1.Cells[1, checked(num + 1)].Text = current.AddressDetailWithZipCode.CityOrTownOrDistrict;
                            sprHouseProperty_Sheet1.Cells[2, checked(num + 1)].Text = TPITRMod1.DecodeState(current.AddressDetailWithZipCode.StateCode);
                            sprHouseProperty_Sheet1.Cells[20, checked(num + 1)].Text = TPITRMod1.GetCountryName(current.AddressDetailWithZipCode.CountryCode);
                            sprHouseProperty_Sheet1.Cells[3, checked(num + 1)].Text = Conversions.ToString(current.AddressDetailWithZipCode.PinCode);
                            sprHouseProperty_Sheet1.Cells[21, checked(num + 1)].Text = current.AddressDetailWithZipCode.ZipCode;
                            sprHouseProperty_Sheet1.Cells[22, checked(num + 1)].Value = current.PropertyOwner;
                            sprHouseProperty_Sheet1.Cells[23, checked(num + 1)].Text = current.PropertyOwnerOther;
                            if (Operators.CompareString(current.PropCoOwnedFlg, "YES", TextCompare: false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[4, checked(num + 1)].Value = true;
                            }
                            else
                            {
                                sprHouseProperty_Sheet1.Cells[4, checked(num + 1)].Value = false;
                            }
                            sprHouseProperty_Sheet1.Cells[5, checked(num + 1)].Value = Conversion.Val(current.AsseseeShareProperty) / 100.0;
                            if (!Information.IsNothing(current.CoOwners))
                            {
                                using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson> enumerator2 = current.CoOwners.GetEnumerator())
                                {
                                    while (enumerator2.MoveNext())
                                    {
                                        ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.CoOwnersJson current2 = enumerator2.Current;
                                        if (num2 >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                        {
                                            sprITR2CoOwnerProp_Sheet1.RowCount++;
                                        }
                                        sprITR2CoOwnerProp_Sheet1.Cells[num2, 0].Text = Conversions.ToString(checked(num + 1));
                                        sprITR2CoOwnerProp_Sheet1.Cells[num2, 1].Text = current2.NameCoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[num2, 2].Text = current2.PAN_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[num2, 3].Text = current2.Aadhaar_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[num2, 4].Text = Conversions.ToString((double)current2.PercentShareProperty / 100.0);
                                        num2 = (short)(num2 + 1);
                                    }
                                }
                            }
                            if (Operators.CompareString(current.ifLetOut, "L", TextCompare: false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, checked(num + 1)].Text = "Let Out";
                            }
                            else if (Operators.CompareString(current.ifLetOut, "S", TextCompare: false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, checked(num + 1)].Text = "Self Occupied";
                            }
                            else if (Operators.CompareString(current.ifLetOut, "D", TextCompare: false) == 0)
                            {
                                sprHouseProperty_Sheet1.Cells[6, checked(num + 1)].Text = "Deemed let out";
                            }
                            if (!Information.IsNothing(current.TenantDetails))
                            {
                                using (IEnumerator<ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson> enumerator3 = current.TenantDetails.GetEnumerator())
                                {
                                    while (enumerator3.MoveNext())
                                    {
                                        ITR3U_24MainJson.ITRJSon.ScheduleHPJson.PropertyDetailsJson.TenantDetailsJson current3 = enumerator3.Current;
                                        if (num3 >= sprTenantDetails_Sheet1.RowCount - 1)
                                        {
                                            sprTenantDetails_Sheet1.RowCount++;
                                        }
                                        sprTenantDetails_Sheet1.Cells[num3, 0].Text = Conversions.ToString(checked(num + 1));
                                        sprTenantDetails_Sheet1.Cells[num3, 1].Text = current3.NameofTenant;
                                        sprTenantDetails_Sheet1.Cells[num3, 2].Text = current3.PANofTenant;
                                        sprTenantDetails_Sheet1.Cells[num3, 3].Text = current3.AadhaarofTenant;
                                        sprTenantDetails_Sheet1.Cells[num3, 4].Text = current3.PANTANofTenant;
                                        num3 = (short)(num3 + 1);
                                    }
                                }
                            }
                            if (!Information.IsNothing(current.Rentdetails))
                            {
                                sprHouseProperty_Sheet1.Cells[9, checked(num + 1)].Value = current.Rentdetails.AnnualLetableValue;
                                sprHouseProperty_Sheet1.Cells[10, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.RentNotRealized);
                                sprHouseProperty_Sheet1.Cells[11, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.LocalTaxes);
                                sprHouseProperty_Sheet1.Cells[12, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.TotalUnrealizedAndTax);
                                sprHouseProperty_Sheet1.Cells[13, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.BalanceALV);
                                sprHouseProperty_Sheet1.Cells[14, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.AnnualOfPropOwned);
                                sprHouseProperty_Sheet1.Cells[15, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.ThirtyPercentOfBalance);
                                sprHouseProperty_Sheet1.Cells[16, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.IntOnBorwCap);
                                sprHouseProperty_Sheet1.Cells[17, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.TotalDeduct);
                                sprHouseProperty_Sheet1.Cells[18, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.ArrearsUnrealizedRentRcvd);
                                sprHouseProperty_Sheet1.Cells[19, checked(num + 1)].Text = Conversions.ToString(current.Rentdetails.IncomeOfHP);
                            }
                            num = (short)(num + 1);
                        }
                    }
                }
                txtHPPassInc.Text = Conversions.ToString(ITR3.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR3.ScheduleHP.TotalIncomeChargeableUnHP);
            }
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
