using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
namespace ElveTra
{
    public partial class frmITR3_25
    {
        private void ImportScheduleS(ref ITR3JSon ITR3)
        {
            short Rowcount = 0;
            short Prq = 0;
            if (ITR3.ScheduleS is not null && ITR3.ScheduleS.Salaries is not null)
            {
                foreach (var Sal in ITR3.ScheduleS.Salaries)
                {
                    if (Rowcount > sprSalary_Sheet1.RowCount - 1)
                    {
                        SheetView argo = sprSalary_Sheet1;
                        argo.RowCount = argo.RowCount + 1;
                    }

                    sprSalary_Sheet1.Cells[Rowcount, 0].Text = Sal.NameOfEmployer;
                    sprSalary_Sheet1.Cells[Rowcount, 13].Value = clsITRItems.EmployerCategory(Sal.NatureOfEmployment);
                    sprSalary_Sheet1.Cells[Rowcount, 1].Value = Sal.TANofEmployer;
                    sprSalary_Sheet1.Cells[Rowcount, 14].Text = Sal.AddressDetail.AddrDetail;
                    sprSalary_Sheet1.Cells[Rowcount, 15].Text = Sal.AddressDetail.CityOrTownOrDistrict;
                    sprSalary_Sheet1.Cells[Rowcount, 16].Text = TPITRMod1.DecodeState(Sal.AddressDetail.StateCode);
                    sprSalary_Sheet1.Cells[Rowcount, 17].Text = Conversions.ToString(Sal.AddressDetail.PinCode);
                    if (Sal.AddressDetail.ZipCode is not null)
                    {
                        sprSalary_Sheet1.Cells[Rowcount, 17].Text = Sal.AddressDetail.ZipCode;
                    }

                    sprSalary_Sheet1.Cells[Rowcount, 12].Text = Conversions.ToString(Sal.Salarys.GrossSalary);
                    sprSalary_Sheet1.Cells[Rowcount, 2].Text = Conversions.ToString(Sal.Salarys.Salary);
                    sprSalary_Sheet1.Cells[Rowcount, 8].Text = Conversions.ToString(Sal.Salarys.IncomeNotified89A);
                    sprSalary_Sheet1.Cells[Rowcount, 10].Text = Conversions.ToString(Sal.Salarys.IncomeNotifiedOther89A);
                    sprSalary_Sheet1.Cells[Rowcount, 11].Text = Conversions.ToString(Sal.Salarys.IncomeNotifiedPrYr89A);
                    if (Sal.Salarys.IncomeNotified89AType is not null)
                    {
                        foreach (var T89A in Sal.Salarys.IncomeNotified89AType)
                        {
                            var row = dtSal_89A.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Columns[8].Tag);
                            row["Col1"] = Rowcount + 1;
                            row["Col2"] = clsITRItems.Get89ACountry(T89A.NOT89ACountrycode);
                            row["Col3"] = T89A.NOT89AAmount;
                            dtSal_89A.Rows.Add(row);
                        }
                    }

                    Prq = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (Sal.Salarys.NatureOfSalary is not null)
                    {
                        Prq = (short)sprsal171_Sheet1.NonEmptyRowCount;
                        foreach (var natsl in Sal.Salarys.NatureOfSalary.OthersIncDtls)
                        {
                            if (Prq >= sprsal171_Sheet1.RowCount - 1)
                            {
                                SheetView argo1 = sprsal171_Sheet1;
                                argo1.RowCount = argo1.RowCount + 1;
                            }

                            sprsal171_Sheet1.Cells[Prq, 0].Value = Rowcount + 1;
                            sprsal171_Sheet1.Cells[Prq, 1].Value = natsl.NatureDesc;
                            sprsal171_Sheet1.Cells[Prq, 3].Text = natsl.OthNatOfInc;
                            sprsal171_Sheet1.Cells[Prq, 2].Value = natsl.OthAmount;
                            Prq = (short)(Prq + 1);
                        }
                    }

                    sprSalary_Sheet1.Cells[Rowcount, 4].Text = Conversions.ToString(Sal.Salarys.ValueOfPerquisites);
                    Prq = (short)sprSal172_Sheet1.NonEmptyRowCount;
                    if (Sal.Salarys.NatureOfPerquisites is not null)
                    {
                        foreach (var nat in Sal.Salarys.NatureOfPerquisites.OthersIncDtls)
                        {
                            if (Prq >= sprSal172_Sheet1.RowCount - 1)
                            {
                                SheetView argo2 = sprSal172_Sheet1;
                                argo2.RowCount = argo2.RowCount + 1;
                            }

                            sprSal172_Sheet1.Cells[Prq, 0].Value = Rowcount + 1;
                            sprSal172_Sheet1.Cells[Prq, 1].Value = nat.NatureDesc;
                            sprSal172_Sheet1.Cells[Prq, 3].Text = nat.OthNatOfInc;
                            sprSal172_Sheet1.Cells[Prq, 2].Value = nat.OthAmount;
                            Prq = (short)(Prq + 1);
                        }
                    }

                    sprSalary_Sheet1.Cells[Rowcount, 6].Text = Conversions.ToString(Sal.Salarys.ProfitsinLieuOfSalary);
                    Prq = (short)sprSal173_Sheet1.NonEmptyRowCount;
                    if (Sal.Salarys.NatureOfProfitInLieuOfSalary is not null && Sal.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls is not null)
                    {
                        foreach (var natpf in Sal.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                        {
                            if (Prq >= sprSal173_Sheet1.RowCount - 1)
                            {
                                SheetView argo3 = sprSal173_Sheet1;
                                argo3.RowCount = argo3.RowCount + 1;
                            }

                            sprSal173_Sheet1.Cells[Prq, 0].Value = Rowcount + 1;
                            sprSal173_Sheet1.Cells[Prq, 1].Value = natpf.NatureDesc;
                            sprSal173_Sheet1.Cells[Prq, 3].Text = natpf.OthNatOfInc;
                            sprSal173_Sheet1.Cells[Prq, 2].Value = natpf.OthAmount;
                            Prq = (short)(Prq + 1);
                        }
                    }

                    Rowcount = (short)(Rowcount + 1);
                }

                Prq = 0;
                if (ITR3.ScheduleS.AllwncExemptUs10 is not null && ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls is not null)
                {
                    foreach (var oth in ITR3.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                    {
                        if (Prq >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                        {
                            SheetView argo4 = sprOtherAllowanceDetails_Sheet1;
                            argo4.RowCount = argo4.RowCount + 1;
                        }

                        sprOtherAllowanceDetails_Sheet1.Cells[Prq, 0].Value = oth.SalNatureDesc;
                        sprOtherAllowanceDetails_Sheet1.Cells[Prq, 2].Text = oth.SalOthNatOfInc;
                        sprOtherAllowanceDetails_Sheet1.Cells[Prq, 1].Text = Conversions.ToString(oth.SalOthAmount);
                        Prq = (short)(Prq + 1);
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

        private void ImportScheduleHP(ref ITR3JSon ITR3)
        {
            if (ITR3.ScheduleHP is not null)
            {
                short Rowcount = 0;
                short CoOwnRow = 0;
                short Tenant = 0;
                int HPNo = 0;
                if (ITR3.ScheduleHP.PropertyDetails is not null)
                {
                    foreach (var HP in ITR3.ScheduleHP.PropertyDetails)
                    {
                        if (Rowcount >= sprHouseProperty_Sheet1.ColumnCount - 1)
                        {
                            HPAdvanceNext();
                        }

                        sprHouseProperty_Sheet1.Cells[0, Rowcount + 1].Text = HP.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, Rowcount + 1].Text = HP.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, Rowcount + 1].Text = TPITRMod1.DecodeState(HP.AddressDetailWithZipCode.StateCode);
                        sprHouseProperty_Sheet1.Cells[20, Rowcount + 1].Text = TPITRMod1.GetCountryName(HP.AddressDetailWithZipCode.CountryCode);
                        sprHouseProperty_Sheet1.Cells[3, Rowcount + 1].Text = Conversions.ToString(HP.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[21, Rowcount + 1].Text = HP.AddressDetailWithZipCode.ZipCode;
                        sprHouseProperty_Sheet1.Cells[22, Rowcount + 1].Value = HP.PropertyOwner;
                        if (Operators.CompareString(HP.PropCoOwnedFlg, "YES", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[4, Rowcount + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, Rowcount + 1].Value = false;
                        }

                        sprHouseProperty_Sheet1.Cells[5, Rowcount + 1].Value = Conversion.Val(HP.AsseseeShareProperty) / 100d;
                        if (HP.CoOwners is not null)
                        {
                            foreach (var CpO in HP.CoOwners)
                            {
                                if (CoOwnRow >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                {
                                    SheetView argo4 = sprITR2CoOwnerProp_Sheet1;
                                    argo4.RowCount = argo4.RowCount + 1;
                                }

                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwnRow, 0].Text = Conversions.ToString(Rowcount + 1);
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwnRow, 1].Text = CpO.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwnRow, 2].Text = CpO.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwnRow, 3].Text = CpO.Aadhaar_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[CoOwnRow, 4].Text = Conversions.ToString(CpO.PercentShareProperty / 100d);
                                CoOwnRow = (short)(CoOwnRow + 1);
                            }
                        }

                        if (Operators.CompareString(HP.ifLetOut, "L", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, Rowcount + 1].Text = "Let Out";
                        }
                        else if (Operators.CompareString(HP.ifLetOut, "S", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, Rowcount + 1].Text = "Self Occupied";
                        }
                        else if (Operators.CompareString(HP.ifLetOut, "D", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, Rowcount + 1].Text = "Deemed let out";
                        }

                        if (HP.TenantDetails is not null)
                        {
                            foreach (var Tnt in HP.TenantDetails)
                            {
                                if (Tenant >= sprTenantDetails_Sheet1.RowCount - 1)
                                {
                                    SheetView argo5 = sprTenantDetails_Sheet1;
                                    argo5.RowCount = argo5.RowCount + 1;
                                }

                                sprTenantDetails_Sheet1.Cells[Tenant, 0].Text = Conversions.ToString(Rowcount + 1);
                                sprTenantDetails_Sheet1.Cells[Tenant, 1].Text = Tnt.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant, 2].Text = Tnt.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant, 3].Text = Tnt.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[Tenant, 4].Text = Tnt.PANTANofTenant;
                                Tenant = (short)(Tenant + 1);
                            }
                        }

                        if (HP.Rentdetails is not null)
                        {
                            sprHouseProperty_Sheet1.Cells[9, Rowcount + 1].Value = HP.Rentdetails.AnnualLetableValue;
                            sprHouseProperty_Sheet1.Cells[10, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.RentNotRealized);
                            sprHouseProperty_Sheet1.Cells[11, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.LocalTaxes);
                            sprHouseProperty_Sheet1.Cells[12, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.TotalUnrealizedAndTax);
                            sprHouseProperty_Sheet1.Cells[13, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.BalanceALV);
                            sprHouseProperty_Sheet1.Cells[14, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.AnnualOfPropOwned);
                            sprHouseProperty_Sheet1.Cells[15, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.ThirtyPercentOfBalance);
                            sprHouseProperty_Sheet1.Cells[16, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.IntOnBorwCap);
                            sprHouseProperty_Sheet1.Cells[17, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.TotalDeduct);
                            sprHouseProperty_Sheet1.Cells[18, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.ArrearsUnrealizedRentRcvd);
                            sprHouseProperty_Sheet1.Cells[19, Rowcount + 1].Text = Conversions.ToString(HP.Rentdetails.IncomeOfHP);
                            if (HP.Rentdetails.Section24B is not null && HP.Rentdetails.Section24B.Section24BDtls is not null)
                            {
                                foreach (var HPI in HP.Rentdetails.Section24B.Section24BDtls)
                                {
                                    if (HPNo >= sprHPInterest_Sheet1.RowCount - 1)
                                    {
                                        SheetView argo6 = sprHPInterest_Sheet1;
                                        argo6.RowCount = argo6.RowCount + 1;
                                    }

                                    sprHPInterest_Sheet1.Cells[HPNo, 0].Text = Conversions.ToString(Rowcount + 1);
                                    sprHPInterest_Sheet1.Cells[HPNo, 1].Value = HPI.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[HPNo, 2].Text = HPI.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[HPNo, 3].Text = HPI.LoanAccNoOfBankOrInstnRefNo;
                                    if (Information.IsDate(HPI.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[HPNo, 4].Text = Strings.Format(Conversions.ToDate(HPI.DateofLoan), "dd/MM/yyyy");
                                    }

                                    sprHPInterest_Sheet1.Cells[HPNo, 5].Text = Conversions.ToString(HPI.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[HPNo, 6].Text = Conversions.ToString(HPI.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[HPNo, 7].Text = Conversions.ToString(HPI.InterestUs24B);
                                    HPNo = HPNo + 1;
                                }

                                sprHPInterest_Change(null, null);
                            }
                        }

                        Rowcount = (short)(Rowcount + 1);
                    }
                }

                txtHPPassInc.Text = Conversions.ToString(ITR3.ScheduleHP.PassThroghIncome);
                txtHousePropIncome.Text = Conversions.ToString(ITR3.ScheduleHP.TotalIncomeChargeableUnHP);
            }

            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }
    }
}
