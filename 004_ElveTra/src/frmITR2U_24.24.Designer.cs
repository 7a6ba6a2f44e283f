using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        string GetSecDescriptionNRIOsDTAA(string strSecCode)
        {
            string GetSecDescriptionNRIOsDTAARet = default;
            switch (strSecCode ?? "")
            {
                case "56":
                    {
                        break;
                    }

                case "56i":
                    {
                        break;
                    }

                case "5A1ai":
                    {
                        break;
                    }

                case "5A1aii":
                    {
                        break;
                    }

                case "5A1aiia":
                    {
                        break;
                    }

                case "5A1aiiaa":
                    {
                        break;
                    }

                case "5A1aiiab":
                    {
                        break;
                    }

                case "5A1aiiac":
                    {
                        break;
                    }

                case "5A1aiii":
                    {
                        break;
                    }

                case "5A1bA":
                    {
                        break;
                    }

                case "5ACA1a":
                    {
                        break;
                    }

                case "5AC1ab":
                    {
                        break;
                    }

                case "5AD1i":
                    {
                        break;
                    }

                case "5AD1iP":
                    {
                        break;
                    }

                case "5BB":
                    {
                        break;
                    }

                case "5BBA":
                    {
                        break;
                    }

                case "5BBC":
                    {
                        break;
                    }

                case "5BBDA":
                    {
                        break;
                    }

                case "5BBF":
                    {
                        break;
                    }

                case "5BBG":
                    {
                        break;
                    }

                case "5BBH":
                    {
                        break;
                    }

                case "5Ea":
                    {
                        break;
                    }

                case "5Eacg":
                    {
                        break;
                    }

                case "5Eb":
                    {
                        break;
                    }

                case "1":
                    {
                        break;
                    }
            }

            return GetSecDescriptionNRIOsDTAARet;
        }

        #region 

        private void ImportSchedule_Var_TRP_S_HP(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            short I, J, W, X, Y;
            {
                var withBlock = objJSon;
                txtFullName.Text = withBlock.ITR.ITR2.Verification.Declaration.AssesseeVerName;
                txtFatherName.Text = withBlock.ITR.ITR2.Verification.Declaration.FatherName;
                txtVerificationPAN.Text = withBlock.ITR.ITR2.Verification.Declaration.AssesseeVerPAN;
                if (Information.IsDate(withBlock.ITR.ITR2.Verification.Date))
                {
                    mskFormDate.Text = Strings.Format(DateAndTime.DateValue(withBlock.ITR.ITR2.Verification.Date), "dd/MM/yyyy");
                }

                txtVerPlace.Text = withBlock.ITR.ITR2.Verification.Place;
                switch (withBlock.ITR.ITR2.Verification.Capacity ?? "")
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

                    default:
                        {
                            break;
                        }
                }

                if (!Information.IsNothing(withBlock.ITR.ITR2.TaxReturnPreparer))
                {
                    txtTRPIDNo.Text = withBlock.ITR.ITR2.TaxReturnPreparer.IdentificationNoOfTRP;
                    txtTRPName.Text = withBlock.ITR.ITR2.TaxReturnPreparer.NameOfTRP;
                    txtTRPAmount.Text = Conversions.ToString(withBlock.ITR.ITR2.TaxReturnPreparer.ReImbFrmGov);
                }

                I = 0;
                // Schedule SAL
                if ((!Information.IsNothing(withBlock.ITR.ITR2.ScheduleS) && (!Information.IsNothing(withBlock.ITR.ITR2.ScheduleS.Salaries))))
                {
                    {
                        J = 0;
                        foreach (var Sal in withBlock.ITR.ITR2.ScheduleS.Salaries)
                        {
                            // e.g. Multiple Employers
                            if (I > (sprSalary_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView withBlock2 = sprSalary_Sheet1;
                                withBlock2.RowCount = (int)(withBlock2.RowCount + 1d);
                            }

                            sprSalary_Sheet1.Cells[(int)I, 0].Text = Sal.NameOfEmployer;
                            sprSalary_Sheet1.Cells[(int)I, 13].Value = clsITRItems.EmployerCategory(Sal.NatureOfEmployment);
                            sprSalary_Sheet1.Cells[(int)I, 1].Value = Sal.TANofEmployer;
                            sprSalary_Sheet1.Cells[(int)I, 14].Text = Sal.AddressDetail.AddrDetail;
                            sprSalary_Sheet1.Cells[(int)I, 15].Text = Sal.AddressDetail.CityOrTownOrDistrict;
                            sprSalary_Sheet1.Cells[(int)I, 16].Text = TPITRMod1.DecodeState(Sal.AddressDetail.StateCode);
                            sprSalary_Sheet1.Cells[(int)I, 17].Text = Conversions.ToString(Sal.AddressDetail.PinCode);
                            if (!Information.IsNothing(Sal.AddressDetail.ZipCode))
                                sprSalary_Sheet1.Cells[(int)I, 17].Text = Sal.AddressDetail.ZipCode;
                            sprSalary_Sheet1.Cells[(int)I, 12].Text = Conversions.ToString(Sal.Salarys.GrossSalary);
                            sprSalary_Sheet1.Cells[(int)I, 2].Text = Conversions.ToString(Sal.Salarys.Salary);
                            sprSalary_Sheet1.Cells[(int)I, 8].Text = Conversions.ToString(Sal.Salarys.IncomeNotified89A);
                            sprSalary_Sheet1.Cells[(int)I, 10].Text = Conversions.ToString(Sal.Salarys.IncomeNotifiedOther89A);
                            {
                                var withBlock3 = Sal.Salarys;
                                // 89A Data

                                if (!(withBlock3.IncomeNotified89AType == null))
                                {
                                    foreach (var R in withBlock3.IncomeNotified89AType)
                                    {
                                        {
                                            var withBlock4 = dtSal_89A.NewRow();
                                            withBlock4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            withBlock4["AY"] = TPITRMod1.strAY;
                                            withBlock4["Description"] = sprSalary_Sheet1.Columns[(int)8].Tag;
                                            withBlock4["Col1"] = I + SByte.Parse("1");
                                            withBlock4["Col2"] = clsITRItems.Get89ACountry(R.NOT89ACountrycode);
                                            withBlock4["Col3"] = R.NOT89AAmount;
                                            dtSal_89A.Rows.Add(withBlock4);
                                        }
                                    }
                                }
                            }

                            J = (short)sprSal172_Sheet1.NonEmptyRowCount; // These fields are taken separate even for mutliple employer, but inc helper code is not
                                                                          // given in DOS version, so it will be resetted later.
                            {
                                var withBlock5 = Sal.Salarys;
                                if (!(withBlock5.NatureOfSalary == null))
                                {
                                    J = (short)sprsal171_Sheet1.NonEmptyRowCount;
                                    foreach (var Inc in withBlock5.NatureOfSalary.OthersIncDtls)
                                    {
                                        if (J >= (sprsal171_Sheet1.RowCount - 1))
                                        {
                                            FarPoint.Win.Spread.SheetView withBlock6 = sprsal171_Sheet1;
                                            withBlock6.RowCount = (int)(withBlock6.RowCount + 1d);
                                        }

                                        sprsal171_Sheet1.Cells[(int)J, 0].Value = I + SByte.Parse("1");
                                        sprsal171_Sheet1.Cells[(int)J, 1].Value = Inc.NatureDesc;
                                        sprsal171_Sheet1.Cells[(int)J, 3].Text = Inc.OthNatOfInc;
                                        sprsal171_Sheet1.Cells[(int)J, 2].Value = Inc.OthAmount;
                                        J = (short)(J + 1);
                                    }
                                }

                                sprSalary_Sheet1.Cells[(int)I, 4].Text = Conversions.ToString(withBlock5.ValueOfPerquisites);
                                J = (short)sprSal172_Sheet1.NonEmptyRowCount;
                                if (!(withBlock5.NatureOfPerquisites == null))
                                {
                                    foreach (var Inc in withBlock5.NatureOfPerquisites.OthersIncDtls)
                                    {
                                        if (J >= (sprSal172_Sheet1.RowCount - 1))
                                        {
                                            FarPoint.Win.Spread.SheetView withBlock7 = sprSal172_Sheet1;
                                            withBlock7.RowCount = (int)(withBlock7.RowCount + 1d);
                                        }

                                        sprSal172_Sheet1.Cells[(int)J, 0].Value = I + SByte.Parse("1");
                                        sprSal172_Sheet1.Cells[(int)J, 1].Value = Inc.NatureDesc;
                                        sprSal172_Sheet1.Cells[(int)J, 3].Text = Inc.OthNatOfInc;
                                        sprSal172_Sheet1.Cells[(int)J, 2].Value = Inc.OthAmount;
                                        J = (short)(J + 1);
                                    }
                                }

                                sprSalary_Sheet1.Cells[(int)I, 6].Text = Conversions.ToString(withBlock5.ProfitsinLieuOfSalary);
                                J = (short)sprSal173_Sheet1.NonEmptyRowCount;
                                if (!(withBlock5.NatureOfProfitInLieuOfSalary == null) && !(withBlock5.NatureOfProfitInLieuOfSalary.OthersIncDtls == null))
                                {
                                    foreach (var Inc in withBlock5.NatureOfProfitInLieuOfSalary.OthersIncDtls)
                                    {
                                        if (J >= (sprSal173_Sheet1.RowCount - 1))
                                        {
                                            FarPoint.Win.Spread.SheetView withBlock8 = sprSal173_Sheet1;
                                            withBlock8.RowCount = (int)(withBlock8.RowCount + 1d);
                                        }

                                        sprSal173_Sheet1.Cells[(int)J, 0].Value = I + SByte.Parse("1");
                                        sprSal173_Sheet1.Cells[(int)J, 1].Value = Inc.NatureDesc;
                                        sprSal173_Sheet1.Cells[(int)J, 3].Text = Inc.OthNatOfInc;
                                        sprSal173_Sheet1.Cells[(int)J, 2].Value = Inc.OthAmount;
                                        J = (short)(J + 1);
                                    }
                                }
                            }

                            I = (short)(I + 1);
                        }

                        J = 0;

                        // Other Allowance
                        if (!Information.IsNothing(withBlock.ITR.ITR2.ScheduleS.AllwncExemptUs10))
                        {
                            foreach (var Oth in withBlock.ITR.ITR2.ScheduleS.AllwncExemptUs10.AllwncExemptUs10Dtls)
                            {
                                if (J >= (sprOtherAllowanceDetails_Sheet1.RowCount - 1))
                                {
                                    FarPoint.Win.Spread.SheetView withBlock9 = sprOtherAllowanceDetails_Sheet1;
                                    withBlock9.RowCount = (int)(withBlock9.RowCount + 1d);
                                }

                                sprOtherAllowanceDetails_Sheet1.Cells[(int)J, 0].Value = Oth.SalNatureDesc;
                                sprOtherAllowanceDetails_Sheet1.Cells[(int)J, 2].Text = Oth.SalOthNatOfInc;
                                sprOtherAllowanceDetails_Sheet1.Cells[(int)J, 1].Text = Conversions.ToString(Oth.SalOthAmount);
                                J = (short)(J + 1);
                            }
                        }

                        txtTotalGrossSalary.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.TotalGrossSalary);
                        txtTotalOtherAllowance.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.AllwncExtentExemptUs10);
                        txtIncreliefus89A.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.Increliefus89A);
                        txtNetSalary.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.NetSalary);
                        txtDeductionUS16.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.DeductionUS16);
                        txtSal16ia.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.DeductionUnderSection16ia);
                        txtSal16ii.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.EntertainmntalwncUs16ii);
                        txtSal16iii.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.ProfessionalTaxUs16iii);
                        txtSalaryIncome.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleS.TotIncUnderHeadSalaries);
                    }
                }

                // Schedule HP
                if (!Information.IsNothing(withBlock.ITR.ITR2.ScheduleHP))
                {
                    {
                        var withBlock10 = withBlock.ITR.ITR2.ScheduleHP;
                        W = 0;
                        X = 0;
                        Y = 0;
                        if (!(withBlock10.PropertyDetails == null))
                        {
                            foreach (var HP in withBlock10.PropertyDetails)
                            {
                                if (W >= (sprHouseProperty_Sheet1.ColumnCount - 1))
                                    HPAdvanceNext();
                                sprHouseProperty_Sheet1.Cells[(int)0, (int)W + 1].Text = HP.AddressDetailWithZipCode.AddrDetail;
                                sprHouseProperty_Sheet1.Cells[(int)1, (int)W + 1].Text = HP.AddressDetailWithZipCode.CityOrTownOrDistrict;
                                sprHouseProperty_Sheet1.Cells[(int)2, (int)W + 1].Text = TPITRMod1.DecodeState(HP.AddressDetailWithZipCode.StateCode);
                                sprHouseProperty_Sheet1.Cells[(int)20, (int)W + 1].Text = TPITRMod1.GetCountryName(HP.AddressDetailWithZipCode.CountryCode);
                                sprHouseProperty_Sheet1.Cells[(int)3, (int)W + 1].Text = Conversions.ToString(HP.AddressDetailWithZipCode.PinCode);
                                sprHouseProperty_Sheet1.Cells[(int)21, (int)W + 1].Text = HP.AddressDetailWithZipCode.ZipCode;
                                sprHouseProperty_Sheet1.Cells[(int)22, (int)W + 1].Value = HP.PropertyOwner;
                                sprHouseProperty_Sheet1.Cells[(int)23, (int)W + 1].Value = HP.PropertyOwnerOther;
                                if ((HP.PropCoOwnedFlg ?? "") == ("YES"))
                                {
                                    sprHouseProperty_Sheet1.Cells[(int)4, (int)W + 1].Value = true;
                                }
                                else
                                {
                                    sprHouseProperty_Sheet1.Cells[(int)4, (int)W + 1].Value = false;
                                } // AsseseeShareProperty is saved in DB mentioning percentage without % sign,hence we cannot directly populate.1/100=0.01 2/200 = 0.01,so its better to remaining apper as 0.01
                                sprHouseProperty_Sheet1.Cells[(int)5, (int)W + 1].Value = Conversion.Val(HP.AsseseeShareProperty) / 100d;
                                if (!(HP.CoOwners == null))
                                {
                                    foreach (var Co in HP.CoOwners)
                                    {
                                        if (X >= (sprITR2CoOwnerProp_Sheet1.RowCount - 1))
                                        {
                                            FarPoint.Win.Spread.SheetView withBlock11 = sprITR2CoOwnerProp_Sheet1;
                                            withBlock11.RowCount = (int)(withBlock11.RowCount + 1d);
                                        }

                                        sprITR2CoOwnerProp_Sheet1.Cells[(int)X, 0].Text = Conversions.ToString(W + SByte.Parse("1"));
                                        sprITR2CoOwnerProp_Sheet1.Cells[(int)X, 1].Text = Co.NameCoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[(int)X, 2].Text = Co.PAN_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[(int)X, 3].Text = Co.Aadhaar_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[(int)X, 4].Text = Conversions.ToString(Co.PercentShareProperty);
                                        X = (short)(X + 1);
                                    }
                                }

                                if ((HP.ifLetOut ?? "") == ("L"))
                                {
                                    sprHouseProperty_Sheet1.Cells[(int)6, (int)W + 1].Text = "Let Out";
                                }
                                else if ((HP.ifLetOut ?? "") == ("S"))
                                {
                                    sprHouseProperty_Sheet1.Cells[(int)6, (int)W + 1].Text = "Self-Occupied";
                                }
                                else if ((HP.ifLetOut ?? "") == ("D"))
                                {
                                    sprHouseProperty_Sheet1.Cells[(int)6, (int)W + 1].Text = "Deemed let out";
                                }

                                if (!(HP.TenantDetails == null))
                                {
                                    foreach (var Ten in HP.TenantDetails)
                                    {
                                        if (Y >= (sprTenantDetails_Sheet1.RowCount - 1))
                                        {
                                            FarPoint.Win.Spread.SheetView withBlock12 = sprTenantDetails_Sheet1;
                                            withBlock12.RowCount = (int)(withBlock12.RowCount + 1d);
                                        }

                                        {
                                            sprTenantDetails_Sheet1.Cells[(int)Y, 0].Text = Conversions.ToString(W + SByte.Parse("1"));
                                            sprTenantDetails_Sheet1.Cells[(int)Y, 1].Text = Ten.NameofTenant;
                                            sprTenantDetails_Sheet1.Cells[(int)Y, 2].Text = Ten.PANofTenant;
                                            sprTenantDetails_Sheet1.Cells[(int)Y, 3].Text = Ten.AadhaarofTenant;
                                            sprTenantDetails_Sheet1.Cells[(int)Y, 4].Text = Ten.PANTANofTenant; // PANTANofTenant
                                            Y = (short)(Y + 1);
                                        }
                                    }
                                }

                                {
                                    var withBlock13 = HP.Rentdetails;
                                    if (!(withBlock13 == null))
                                    {
                                        {
                                            // HP.Rentdetails
                                            sprHouseProperty_Sheet1.Cells[(int)9, (int)W + 1].Value = withBlock13.AnnualLetableValue;
                                            sprHouseProperty_Sheet1.Cells[(int)10, (int)W + 1].Text = Conversions.ToString(withBlock13.RentNotRealized);
                                            sprHouseProperty_Sheet1.Cells[(int)11, (int)W + 1].Text = Conversions.ToString(withBlock13.LocalTaxes);
                                            sprHouseProperty_Sheet1.Cells[(int)12, (int)W + 1].Text = Conversions.ToString(withBlock13.TotalUnrealizedAndTax);
                                            sprHouseProperty_Sheet1.Cells[(int)13, (int)W + 1].Text = Conversions.ToString(withBlock13.BalanceALV);
                                            sprHouseProperty_Sheet1.Cells[(int)14, (int)W + 1].Text = Conversions.ToString(withBlock13.AnnualOfPropOwned);
                                            sprHouseProperty_Sheet1.Cells[(int)15, (int)W + 1].Text = Conversions.ToString(withBlock13.ThirtyPercentOfBalance);
                                            sprHouseProperty_Sheet1.Cells[(int)16, (int)W + 1].Text = Conversions.ToString(withBlock13.IntOnBorwCap);
                                            sprHouseProperty_Sheet1.Cells[(int)17, (int)W + 1].Text = Conversions.ToString(withBlock13.TotalDeduct);
                                            sprHouseProperty_Sheet1.Cells[(int)18, (int)W + 1].Text = Conversions.ToString(withBlock13.ArrearsUnrealizedRentRcvd);
                                            sprHouseProperty_Sheet1.Cells[(int)19, (int)W + 1].Text = Conversions.ToString(withBlock13.IncomeOfHP);
                                        }
                                    }
                                }

                                W = (short)(W + 1);
                            }
                        }

                        txtHPPassInc.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleHP.PassThroghIncome);
                        txtHousePropIncome.Text = Conversions.ToString(withBlock.ITR.ITR2.ScheduleHP.TotalIncomeChargeableUnHP);
                    } // ScheduleHP
                }

                sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
            }
        }

        #endregion
    }
}
