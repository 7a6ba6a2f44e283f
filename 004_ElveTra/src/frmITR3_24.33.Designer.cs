using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleS(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short j = 0;
            {
                var withBlock = ITR3.ScheduleS;
                if (!(Information.IsNothing(withBlock) || Information.IsNothing(withBlock.Salaries)))
                {
                    short y = 0;
                    {
                        var withBlock1 = withBlock.Salaries;
                        foreach (var SalaryDtl in withBlock1)
                        {
                            if (j > sprSalary_Sheet1.RowCount - 1)
                                sprSalary_Sheet1.RowCount += 1;
                            sprSalary_Sheet1.Cells[j, 0].Text = SalaryDtl.NameOfEmployer;
                            sprSalary_Sheet1.Cells[j, 13].Value = clsITRItems.EmployerCategory(SalaryDtl.NatureOfEmployment);
                            sprSalary_Sheet1.Cells[j, 1].Value = SalaryDtl.TANofEmployer;
                            sprSalary_Sheet1.Cells[j, 14].Text = SalaryDtl.AddressDetail.AddrDetail;
                            sprSalary_Sheet1.Cells[j, 15].Text = SalaryDtl.AddressDetail.CityOrTownOrDistrict;
                            sprSalary_Sheet1.Cells[j, 16].Text = TPITRMod1.DecodeState(SalaryDtl.AddressDetail.StateCode);
                            sprSalary_Sheet1.Cells[j, 17].Text = Conversions.ToString(SalaryDtl.AddressDetail.PinCode);
                            if (!Information.IsNothing(SalaryDtl.AddressDetail.ZipCode))
                                sprSalary_Sheet1.Cells[j, 17].Text = SalaryDtl.AddressDetail.ZipCode;
                            sprSalary_Sheet1.Cells[j, 12].Text = Conversions.ToString(SalaryDtl.Salarys.GrossSalary);
                            sprSalary_Sheet1.Cells[j, 2].Text = Conversions.ToString(SalaryDtl.Salarys.Salary);
                            sprSalary_Sheet1.Cells[j, 8].Text = Conversions.ToString(SalaryDtl.Salarys.IncomeNotified89A);
                            sprSalary_Sheet1.Cells[j, 10].Text = Conversions.ToString(SalaryDtl.Salarys.IncomeNotifiedOther89A);
                            sprSalary_Sheet1.Cells[j, 11].Text = Conversions.ToString(SalaryDtl.Salarys.IncomeNotifiedPrYr89A);
                            if (!Information.IsNothing(SalaryDtl.Salarys.IncomeNotified89AType))
                            {
                                {
                                    var withBlock2 = SalaryDtl.Salarys.IncomeNotified89AType;
                                    foreach (var Inc89dtl in withBlock2)
                                    {
                                        DataRow dRow;
                                        dRow = dtSal_89A.NewRow();
                                        dRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dRow["AY"] = TPITRMod1.strAY;
                                        dRow["Description"] = sprSalary_Sheet1.Columns[8].Tag;
                                        dRow["Col1"] = j + 1;
                                        dRow["Col2"] = clsITRItems.Get89ACountry(Inc89dtl.NOT89ACountrycode);
                                        dRow["Col3"] = Inc89dtl.NOT89AAmount;
                                        dtSal_89A.Rows.Add(dRow);
                                    }
                                }
                            }
                            if (!Information.IsNothing(SalaryDtl.Salarys.NatureOfSalary))
                            {
                                y = (short)sprsal171_Sheet1.NonEmptyRowCount;
                                {
                                    var withBlock3 = SalaryDtl.Salarys.NatureOfSalary.OthersIncDtls;
                                    foreach (var OtherDtls in withBlock3)
                                    {
                                        if (y >= sprsal171_Sheet1.RowCount - 1)
                                            sprsal171_Sheet1.RowCount += 1;
                                        sprsal171_Sheet1.Cells[y, 0].Value = j + 1;
                                        sprsal171_Sheet1.Cells[y, 1].Value = OtherDtls.NatureDesc;
                                        sprsal171_Sheet1.Cells[y, 3].Text = OtherDtls.OthNatOfInc;
                                        sprsal171_Sheet1.Cells[y, 2].Value = OtherDtls.OthAmount;
                                        y += 1;
                                    }
                                }
                            }
                            sprSalary_Sheet1.Cells[j, 4].Text = Conversions.ToString(SalaryDtl.Salarys.ValueOfPerquisites);
                            y = (short)sprSal172_Sheet1.NonEmptyRowCount;
                            if (!Information.IsNothing(SalaryDtl.Salarys.NatureOfPerquisites))
                            {
                                {
                                    var withBlock4 = SalaryDtl.Salarys.NatureOfPerquisites.OthersIncDtls;
                                    foreach (var Perq in withBlock4)
                                    {
                                        if (y >= sprSal172_Sheet1.RowCount - 1)
                                            sprSal172_Sheet1.RowCount += 1;
                                        sprSal172_Sheet1.Cells[y, 0].Value = j + 1;
                                        sprSal172_Sheet1.Cells[y, 1].Value = Perq.NatureDesc;
                                        sprSal172_Sheet1.Cells[y, 3].Text = Perq.OthNatOfInc;
                                        sprSal172_Sheet1.Cells[y, 2].Value = Perq.OthAmount;
                                        y += 1;
                                    }
                                }
                            }
                            sprSalary_Sheet1.Cells[j, 6].Text = Conversions.ToString(SalaryDtl.Salarys.ProfitsinLieuOfSalary);
                            y = (short)sprSal173_Sheet1.NonEmptyRowCount;
                            if (!Information.IsNothing(SalaryDtl.Salarys.NatureOfProfitInLieuOfSalary))
                            {
                                if (!Information.IsNothing(SalaryDtl.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls))
                                {
                                    {
                                        var withBlock5 = SalaryDtl.Salarys.NatureOfProfitInLieuOfSalary.OthersIncDtls;
                                        foreach (var Perq in withBlock5)
                                        {
                                            if (y >= sprSal173_Sheet1.RowCount - 1)
                                                sprSal173_Sheet1.RowCount += 1;
                                            sprSal173_Sheet1.Cells[y, 0].Value = j + 1;
                                            sprSal173_Sheet1.Cells[y, 1].Value = Perq.NatureDesc;
                                            sprSal173_Sheet1.Cells[y, 3].Text = Perq.OthNatOfInc;
                                            sprSal173_Sheet1.Cells[y, 2].Value = Perq.OthAmount;
                                            y += 1;
                                        }
                                    }
                                }
                            }
                            j += 1;
                        }
                        y = 0;
                        if (!Information.IsNothing(withBlock.AllwncExemptUs10))
                        {
                            if (!Information.IsNothing(withBlock.AllwncExemptUs10.AllwncExemptUs10Dtls))
                            {
                                {
                                    var withBlock6 = withBlock.AllwncExemptUs10.AllwncExemptUs10Dtls;
                                    foreach (var Alw in withBlock6)
                                    {
                                        if (y >= sprOtherAllowanceDetails_Sheet1.RowCount - 1)
                                            sprOtherAllowanceDetails_Sheet1.RowCount += 1;
                                        sprOtherAllowanceDetails_Sheet1.Cells[y, 0].Value = Alw.SalNatureDesc;
                                        sprOtherAllowanceDetails_Sheet1.Cells[y, 2].Text = Alw.SalOthNatOfInc;
                                        sprOtherAllowanceDetails_Sheet1.Cells[y, 1].Text = Conversions.ToString(Alw.SalOthAmount);
                                        y += 1;
                                    }
                                }
                            }
                        }
                        txtTotalGrossSalary.Text = Conversions.ToString(withBlock.TotalGrossSalary);
                        txtTotalOtherAllowance.Text = Conversions.ToString(withBlock.AllwncExtentExemptUs10);
                        txtNetSalary.Text = Conversions.ToString(withBlock.NetSalary);
                        txtDeductionUS16.Text = Conversions.ToString(withBlock.DeductionUS16);
                        txtSal16ia.Text = Conversions.ToString(withBlock.DeductionUnderSection16ia);
                        txtSal16ii.Text = Conversions.ToString(withBlock.EntertainmntalwncUs16ii);
                        txtSal16iii.Text = Conversions.ToString(withBlock.ProfessionalTaxUs16iii);
                        txtSalaryIncome.Text = Conversions.ToString(withBlock.TotIncUnderHeadSalaries);
                        txtIncreliefus89A.Text = Conversions.ToString(withBlock.Increliefus89A);
                    }
                }
            }
        }

        private void ImportScheduleHP(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short x;
            short y;
            short z;

            {
                var withBlock = ITR3.ScheduleHP;
                if (!Information.IsNothing(withBlock))
                {
                    x = 0;
                    y = 0;
                    z = 0;
                    if (!Information.IsNothing(withBlock.PropertyDetails))
                    {
                        {
                            var withBlock1 = withBlock.PropertyDetails;
                            foreach (var PropDtl in withBlock1)
                            {
                                {
                                    var withBlock2 = PropDtl;
                                    if (x >= sprHouseProperty_Sheet1.ColumnCount - 1)
                                        HPAdvanceNext();
                                    sprHouseProperty_Sheet1.Cells[0, x + 1].Text = withBlock2.AddressDetailWithZipCode.AddrDetail;
                                    sprHouseProperty_Sheet1.Cells[1, x + 1].Text = withBlock2.AddressDetailWithZipCode.CityOrTownOrDistrict;
                                    sprHouseProperty_Sheet1.Cells[2, x + 1].Text = TPITRMod1.DecodeState(withBlock2.AddressDetailWithZipCode.StateCode);
                                    sprHouseProperty_Sheet1.Cells[20, x + 1].Text = TPITRMod1.GetCountryName(withBlock2.AddressDetailWithZipCode.CountryCode);
                                    sprHouseProperty_Sheet1.Cells[3, x + 1].Text = Conversions.ToString(withBlock2.AddressDetailWithZipCode.PinCode);
                                    sprHouseProperty_Sheet1.Cells[21, x + 1].Text = withBlock2.AddressDetailWithZipCode.ZipCode;
                                    sprHouseProperty_Sheet1.Cells[22, x + 1].Value = withBlock2.PropertyOwner;
                                    if ((withBlock2.PropCoOwnedFlg ?? "") == "YES")
                                    {
                                        sprHouseProperty_Sheet1.Cells[4, x + 1].Value = true;
                                    }
                                    else
                                    {
                                        sprHouseProperty_Sheet1.Cells[4, x + 1].Value = false;
                                    }

                                    sprHouseProperty_Sheet1.Cells[5, x + 1].Value = Conversion.Val(withBlock2.AsseseeShareProperty) / 100d;
                                    if (!Information.IsNothing(withBlock2.CoOwners))
                                    {
                                        {
                                            var withBlock3 = withBlock2.CoOwners;
                                            foreach (var ItrCoOwn in withBlock3)
                                            {
                                                var withBlock4 = ItrCoOwn;
                                                if (y >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                                sprITR2CoOwnerProp_Sheet1.Cells[y, 0].Text = Conversions.ToString(x + 1);
                                                sprITR2CoOwnerProp_Sheet1.Cells[y, 1].Text = withBlock4.NameCoOwner;
                                                sprITR2CoOwnerProp_Sheet1.Cells[y, 2].Text = withBlock4.PAN_CoOwner;
                                                sprITR2CoOwnerProp_Sheet1.Cells[y, 3].Text = withBlock4.Aadhaar_CoOwner;
                                                sprITR2CoOwnerProp_Sheet1.Cells[y, 4].Text = Conversions.ToString(withBlock4.PercentShareProperty / 100d);
                                                y += 1;
                                            }
                                        }
                                    }

                                    if ((withBlock2.ifLetOut ?? "") == "L")
                                    {
                                        sprHouseProperty_Sheet1.Cells[6, x + 1].Text = "Let Out";
                                    }
                                    else if ((withBlock2.ifLetOut ?? "") == "S")
                                    {
                                        sprHouseProperty_Sheet1.Cells[6, x + 1].Text = "Self Occupied";
                                    }
                                    else if ((withBlock2.ifLetOut ?? "") == "D")
                                    {
                                        sprHouseProperty_Sheet1.Cells[6, x + 1].Text = "Deemed let out";
                                    }

                                    if (!Information.IsNothing(withBlock2.TenantDetails))
                                    {
                                        {
                                            var withBlock5 = withBlock2.TenantDetails;
                                            foreach (var TntDtl in withBlock5)
                                            {
                                                {
                                                    var withBlock6 = TntDtl;
                                                    if (z >= sprTenantDetails_Sheet1.RowCount - 1)
                                                        sprTenantDetails_Sheet1.RowCount += 1;
                                                    sprTenantDetails_Sheet1.Cells[z, 0].Text = Conversions.ToString(x + 1);
                                                    sprTenantDetails_Sheet1.Cells[z, 1].Text = withBlock6.NameofTenant;
                                                    sprTenantDetails_Sheet1.Cells[z, 2].Text = withBlock6.PANofTenant;
                                                    sprTenantDetails_Sheet1.Cells[z, 3].Text = withBlock6.AadhaarofTenant;
                                                    sprTenantDetails_Sheet1.Cells[z, 4].Text = withBlock6.PANTANofTenant;
                                                    z += 1;
                                                }
                                            }
                                        }
                                    }

                                    if (!Information.IsNothing(withBlock2.Rentdetails))
                                    {
                                        {
                                            var withBlock7 = withBlock2.Rentdetails;
                                            sprHouseProperty_Sheet1.Cells[9, x + 1].Value = withBlock7.AnnualLetableValue;
                                            sprHouseProperty_Sheet1.Cells[10, x + 1].Text = Conversions.ToString(withBlock7.RentNotRealized);
                                            sprHouseProperty_Sheet1.Cells[11, x + 1].Text = Conversions.ToString(withBlock7.LocalTaxes);
                                            sprHouseProperty_Sheet1.Cells[12, x + 1].Text = Conversions.ToString(withBlock7.TotalUnrealizedAndTax);
                                            sprHouseProperty_Sheet1.Cells[13, x + 1].Text = Conversions.ToString(withBlock7.BalanceALV);
                                            sprHouseProperty_Sheet1.Cells[14, x + 1].Text = Conversions.ToString(withBlock7.AnnualOfPropOwned);
                                            sprHouseProperty_Sheet1.Cells[15, x + 1].Text = Conversions.ToString(withBlock7.ThirtyPercentOfBalance);
                                            sprHouseProperty_Sheet1.Cells[16, x + 1].Text = Conversions.ToString(withBlock7.IntOnBorwCap);
                                            sprHouseProperty_Sheet1.Cells[17, x + 1].Text = Conversions.ToString(withBlock7.TotalDeduct);
                                            sprHouseProperty_Sheet1.Cells[18, x + 1].Text = Conversions.ToString(withBlock7.ArrearsUnrealizedRentRcvd);
                                            sprHouseProperty_Sheet1.Cells[19, x + 1].Text = Conversions.ToString(withBlock7.IncomeOfHP);
                                        }
                                    }

                                    x += 1;
                                }
                            }
                        }
                    }
                    txtHPPassInc.Text = Conversions.ToString(withBlock.PassThroghIncome);
                    txtHousePropIncome.Text = Conversions.ToString(withBlock.TotalIncomeChargeableUnHP);
                }
                sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
            }
        }
    }
}
